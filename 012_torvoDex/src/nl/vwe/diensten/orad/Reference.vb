' Calls a SOAP service over HTTP through the wsORAD client and defines the XML-serialized request
' and response classes it exchanges. Each operation has a blocking form that returns the typed
' response. It also has an event-based form that starts the call, routes completion through a
' cached callback and raises a matching Completed event with the results. The Url and
' UseDefaultCredentials properties share a flag. Windows credentials switched on automatically for
' a localhost endpoint are switched off again when the URL moves elsewhere, unless the caller
' chose them. Response objects nest a client echo, a login result, news items, vehicle data and a
' transaction status.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.orad

    ''' <summary>
    ''' SOAP client bound to the wsORADSoap binding. Every public call goes through
    ''' SoapHttpClientProtocol.Invoke or InvokeAsync, which serialize the argument into the request
    ''' body and deserialize the reply. Each instance keeps its own URL, credentials and cached
    ''' callbacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsORADSoap", [Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class wsORAD
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each callback is created on the first asynchronous call of its operation and then
        ''' reused, so repeated calls do not allocate a new delegate.
        ''' </summary>
        Private VersturenOperationCompleted As System.Threading.SendOrPostCallback

        Private OpvragenOperationCompleted As System.Threading.SendOrPostCallback

        Private VersturenV2OperationCompleted As System.Threading.SendOrPostCallback

        Private OpvragenV2OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor saw a
        ''' non-local URL. The Url setter reads it to decide whether it may reset credentials that
        ''' were turned on automatically.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application settings. Assigning through the shadowed Url
            ' property runs its credential check before the constructor sets the flag below.
            Me.Url = My.MySettings.Default.torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORAD
            ' For a localhost endpoint on port 1024 or above, the client sends the current Windows
            ' credentials by default. The flag stays False to mark that this choice was automatic,
            ' so the Url setter may undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other URL counts as an explicit choice, which stops the Url setter from ever
                ' clearing UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that assignments pass through the credential check. Code that
        ''' holds the object as SoapHttpClientProtocol reaches the base property directly and skips
        ''' the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three conditions hold: the old URL is
                ' local, the credentials were set automatically, and the new URL is not local.
                ' Example: a client built with a localhost URL on port 8080 and then pointed at
                ' another host stops sending Windows credentials. Pointing it at another localhost
                ' port of 1024 or above keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through Me.UseDefaultCredentials would mark the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored after the check, because the check must read the old value
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller, True or False, is
        ''' remembered as explicit and is not overridden by the Url setter.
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
        ''' Completed events are raised on the thread context captured when the matching Async
        ''' method was called, through the SendOrPostCallback passed to InvokeAsync.
        ''' </summary>
        Public Event VersturenCompleted As VersturenCompletedEventHandler

        Public Event OpvragenCompleted As OpvragenCompletedEventHandler

        Public Event VersturenV2Completed As VersturenV2CompletedEventHandler

        Public Event OpvragenV2Completed As OpvragenV2CompletedEventHandler

        ''' <summary>
        ''' Blocking call. The SOAP action, the wrapped request element and the literal encoding
        ''' come from the attribute. The parameter is written as a nullable element, so passing
        ''' Nothing sends an element marked nil instead of omitting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orad/versturen", RequestElementName:="versturen", RequestNamespace:="http://www.xmlMode.net/orad/", ResponseElementName:="versturenResponse", ResponseNamespace:="http://www.xmlMode.net/orad/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Versturen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cORAD_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cORAD_XMLOutVersturen
            ' Invoke finds the method's SOAP metadata by the name given here, so the string must
            ' match this method's name. The reply's return values come back in the array.
            Dim results() As Object = Me.Invoke("Versturen", New Object() {xml_in_versturen})
            ' Only one value is returned, so it is at index 0. A SOAP fault raises an exception
            ' from Invoke before this cast runs.
            Return CType(results(0),cORAD_XMLOutVersturen)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState, so handlers receive Nothing in the event's UserState.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cORAD_XMLInVersturen)
            Me.VersturenAsync(xml_in_versturen, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the call and returns at once; the result arrives through VersturenCompleted.
        ''' userState is handed back in the event arguments and is the key CancelAsync uses to find
        ''' this call.
        ''' </summary>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cORAD_XMLInVersturen, ByVal userState As Object)
            If (Me.VersturenOperationCompleted Is Nothing) Then
                Me.VersturenOperationCompleted = AddressOf Me.OnVersturenOperationCompleted
            End If
            ' The operation name must match the blocking method's name, because the request is
            ' built from that method's SOAP attributes and parameter list.
            Me.InvokeAsync("Versturen", New Object() {xml_in_versturen}, Me.VersturenOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the reply, an error or a cancellation arrives. arg is the
        ''' InvokeCompletedEventArgs created by InvokeAsync.
        ''' </summary>
        Private Sub OnVersturenOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field VB creates for the event, so no argument object is
            ' built when nobody has subscribed. Without a handler the outcome, including any
            ' error, is dropped.
            If (Not (Me.VersturenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as they arrived, so
                ' the handler sees what the SOAP layer reported.
                RaiseEvent VersturenCompleted(Me, New VersturenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as Versturen for the opvragen action. The request sends
        ''' cORAD_XMLInOpvragen, and the reply element xml_out_opvragen is read into
        ''' cORAD_XMLOutOpvragen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orad/opvragen", RequestElementName:="opvragen", RequestNamespace:="http://www.xmlMode.net/orad/", ResponseElementName:="opvragenResponse", ResponseNamespace:="http://www.xmlMode.net/orad/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Opvragen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cORAD_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cORAD_XMLOutOpvragen
            Dim results() As Object = Me.Invoke("Opvragen", New Object() {xml_in_opvragen})
            Return CType(results(0),cORAD_XMLOutOpvragen)
        End Function

        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cORAD_XMLInOpvragen)
            Me.OpvragenAsync(xml_in_opvragen, Nothing)
        End Sub

        ''' <summary>
        ''' Has its own cached callback and event, so completions of this operation are never
        ''' reported through VersturenCompleted.
        ''' </summary>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cORAD_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenOperationCompleted Is Nothing) Then
                Me.OpvragenOperationCompleted = AddressOf Me.OnOpvragenOperationCompleted
            End If
            Me.InvokeAsync("Opvragen", New Object() {xml_in_opvragen}, Me.OpvragenOperationCompleted, userState)
        End Sub

        Private Sub OnOpvragenOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when OpvragenCompleted has no subscriber.
            If (Not (Me.OpvragenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenCompleted(Me, New OpvragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' VersturenV2 takes cORAD_XMLInVersturenV2 and returns cORAD_XMLOutVersturenV2. Its
        ''' request parameter and reply element keep the names xml_in_versturen and
        ''' xml_out_versturen. Only the wrapper elements versturenv2 and versturenv2Response and the
        ''' SOAP action set it apart from Versturen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orad/versturenv2", RequestElementName:="versturenv2", RequestNamespace:="http://www.xmlMode.net/orad/", ResponseElementName:="versturenv2Response", ResponseNamespace:="http://www.xmlMode.net/orad/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VersturenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cORAD_XMLInVersturenV2) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cORAD_XMLOutVersturenV2
            Dim results() As Object = Me.Invoke("VersturenV2", New Object() {xml_in_versturen})
            Return CType(results(0),cORAD_XMLOutVersturenV2)
        End Function

        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cORAD_XMLInVersturenV2)
            Me.VersturenV2Async(xml_in_versturen, Nothing)
        End Sub

        ''' <summary>
        ''' Starts VersturenV2 without blocking. Completion is reported only through
        ''' VersturenV2Completed, with the supplied userState.
        ''' </summary>
        Public Overloads Sub VersturenV2Async(ByVal xml_in_versturen As cORAD_XMLInVersturenV2, ByVal userState As Object)
            If (Me.VersturenV2OperationCompleted Is Nothing) Then
                Me.VersturenV2OperationCompleted = AddressOf Me.OnVersturenV2OperationCompleted
            End If
            Me.InvokeAsync("VersturenV2", New Object() {xml_in_versturen}, Me.VersturenV2OperationCompleted, userState)
        End Sub

        Private Sub OnVersturenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.VersturenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VersturenV2Completed(Me, New VersturenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' OpvragenV2 sends the same cORAD_XMLInOpvragen request as Opvragen, so one request object
        ''' serves both. Only the reply type differs: cORAD_XMLOutOpvragenV2 carries the login
        ''' result, news items, vehicle and transaction data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/orad/opvragenv2", RequestElementName:="opvragenv2", RequestNamespace:="http://www.xmlMode.net/orad/", ResponseElementName:="opvragenv2Response", ResponseNamespace:="http://www.xmlMode.net/orad/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpvragenV2(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cORAD_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cORAD_XMLOutOpvragenV2
            Dim results() As Object = Me.Invoke("OpvragenV2", New Object() {xml_in_opvragen})
            Return CType(results(0),cORAD_XMLOutOpvragenV2)
        End Function

        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cORAD_XMLInOpvragen)
            Me.OpvragenV2Async(xml_in_opvragen, Nothing)
        End Sub

        ''' <summary>
        ''' Routes completion to OpvragenV2Completed. The request type is shared with OpvragenAsync,
        ''' so the method called, not the argument, decides which event fires.
        ''' </summary>
        Public Overloads Sub OpvragenV2Async(ByVal xml_in_opvragen As cORAD_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenV2OperationCompleted Is Nothing) Then
                Me.OpvragenV2OperationCompleted = AddressOf Me.OnOpvragenV2OperationCompleted
            End If
            Me.InvokeAsync("OpvragenV2", New Object() {xml_in_opvragen}, Me.OpvragenV2OperationCompleted, userState)
        End Sub

        Private Sub OnOpvragenV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.OpvragenV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenV2Completed(Me, New OpvragenV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending asynchronous call
        ''' registered under this userState. The matching Completed event still fires, with
        ''' Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for host localhost, in any letter case, on port 1024 or higher.
        ''' Example: a localhost URL on port 8080 gives True. The same host on port 80, or any other
        ''' host, gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string counts as not local, so the Uri constructor is not given
            ' them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException.
            ' The exception propagates out of the Url setter and the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port is taken from the URI. A localhost URL without an explicit port uses the
            ' scheme default, 80 for http or 443 for https, and so counts as not local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request for Versturen. client carries authentication, session and reference data, and
    ''' voertuig carries the vehicle input. Either may be Nothing, in which case its element is left
    ''' out of the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cORAD_XMLInVersturen

        Private clientField As cClient

        Private voertuigField As cVoertuigInput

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
    End Class

    ''' <summary>
    ''' Groups what identifies the caller: credentials, a session and a reference. The same type
    ''' comes back as client in the V2 replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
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
    ''' Holds two credential sets, one for the reseller and one for the end user. Each is serialized
    ''' when set, and the class does not require either.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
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
    ''' Reseller credentials as three plain strings, each written as its own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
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
    ''' Reply of OpvragenV2. It echoes the client block and adds the login outcome, news items,
    ''' vehicle data and transaction status. It has the same members as cORAD_XMLOutVersturenV2 but
    ''' is a separate type, so each operation deserializes into its own class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cORAD_XMLOutOpvragenV2

        Private clientField As cClient

        Private loginresultField As cLoginResult

        Private nieuwsberichtenField() As CNieuwsBericht

        Private voertuigField As cVoertuigInputV2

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
        ''' Serialized as a nieuwsberichten element holding one nieuwsbericht element per item. With
        ''' IsNullable False, Nothing entries in the array are skipped rather than written as nil.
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

        Public Property voertuig() As cVoertuigInputV2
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
    End Class

    ''' <summary>
    ''' Login outcome with a numeric code and a text melding. code is a Short, so a reply value
    ''' outside -32768 to 32767 fails deserialization, and a missing element leaves it 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cLoginResult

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
    ''' One news item made of two strings, kop and bericht, filled from each nieuwsbericht element
    ''' of the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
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
    ''' Vehicle data used both as V2 input and in V2 replies. Every member is a string except
    ''' tellerstand, which is an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cVoertuigInputV2

        Private kentekenField As String

        Private meldcodeField As String

        Private duplicaatcodeField As String

        Private chassisnummerField As String

        Private statuscodetellerstandField As String

        ''' <summary>
        ''' As a value type, tellerstand is always written, so an unset reading is sent as 0.
        ''' Deserializing a reply without it also yields 0.
        ''' </summary>
        Private tellerstandField As Integer

        Private afstandseenheidtellerstandField As String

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

        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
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
    End Class

    ''' <summary>
    ''' Transaction status in a V2 reply: string codes and messages, one Boolean flag and two
    ''' timestamps.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cTransactieOutput

        Private statuscodeField As String

        Private kortemeldingField As String

        Private extrameldingField As String

        Private referentieidhenField As String

        ''' <summary>
        ''' The Boolean and Date members are value types. If the reply omits them they keep False
        ''' and Date.MinValue, which cannot be told apart from values actually sent.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean

        ''' <summary>
        ''' Dates are read as xs:dateTime, so the reply must use that format or deserialization
        ''' fails.
        ''' </summary>
        Private datumtijdregistratierdwField As Date

        Private datumtijdeerstetoelatingField As Date

        Private transactiecoderdwField As String

        Private wachttijdField As String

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

        Public Property wachttijd() As String
            Get
                Return Me.wachttijdField
            End Get
            Set
                Me.wachttijdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of VersturenV2, with the same members as cORAD_XMLOutOpvragenV2. Handling code written
    ''' for one can be mirrored for the other, but the two types are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cORAD_XMLOutVersturenV2

        Private clientField As cClient

        Private loginresultField As cLoginResult

        Private nieuwsberichtenField() As CNieuwsBericht

        Private voertuigField As cVoertuigInputV2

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
        ''' Same array mapping as in cORAD_XMLOutOpvragenV2: an outer nieuwsberichten element with
        ''' nieuwsbericht children.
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

        Public Property voertuig() As cVoertuigInputV2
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
    End Class

    ''' <summary>
    ''' Request for VersturenV2. It has the same client block as cORAD_XMLInVersturen but uses
    ''' cVoertuigInputV2 for the vehicle data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Public Class cORAD_XMLInVersturenV2

        Private clientField As cClient

        Private voertuigField As cVoertuigInputV2

        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property

        Public Property voertuig() As cVoertuigInputV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
End Namespace
