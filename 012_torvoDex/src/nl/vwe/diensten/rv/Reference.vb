' SOAP client for a web service with two operations, Versturen and Opvragen. Each can be called
' synchronously or as an event-based asynchronous call, and the file also holds the request
' message class for Versturen. Synchronous calls pass the message to Invoke and cast the first
' result. Asynchronous calls hand a callback, created on first use, to InvokeAsync, which later
' raises the matching Completed event. The Url and UseDefaultCredentials overrides share a flag,
' so default credentials switched on for a local endpoint are switched off again when the URL
' moves elsewhere, unless the caller set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.rv
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding wsRVSoap and its namespace for the operations
    ''' below. ComVisible false hides the class from COM.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsRVSoap", [Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class wsRV
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback delegates that stay Nothing until the first asynchronous call of each operation
        ''' and are reused after that.
        ''' </summary>
        Private VersturenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpvragenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller sets UseDefaultCredentials, or when the starting URL is not local;
        ''' the Url setter then leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = "https://xmlmode.vwe.nl/wsRV/wsRV.asmx"
            ' A local endpoint (localhost on a port of 1024 or more) gets default credentials
            ' automatically. The flag stays False, so a later move to a non-local URL can undo
            ' that.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test uses the current base URL before it is replaced. Credentials are reset
                ' only when the old URL was local, the caller never set credentials and the new
                ' URL is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly, so the shadowed setter below does not mark the
                    ' value as set by the caller.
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
                MyBase.UseDefaultCredentials = value
                ' Marks credentials as chosen by the caller, so later Url changes no longer reset
                ' them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event VersturenCompleted As VersturenCompletedEventHandler
        
        '''<remarks/>
        Public Event OpvragenCompleted As OpvragenCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/versturen", RequestElementName:="versturen", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="versturenResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Versturen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_versturen As cRV_XMLInVersturen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_versturen", IsNullable:=true)> cRV_XMLOutVersturen
            ' Invoke finds the SOAP metadata by this method name, so the string must match the
            ' function name. The returned array holds the return value at index 0.
            Dim results() As Object = Me.Invoke("Versturen", New Object() {xml_in_versturen})
            Return CType(results(0),cRV_XMLOutVersturen)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cRV_XMLInVersturen)
            Me.VersturenAsync(xml_in_versturen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VersturenAsync(ByVal xml_in_versturen As cRV_XMLInVersturen, ByVal userState As Object)
            If (Me.VersturenOperationCompleted Is Nothing) Then
                Me.VersturenOperationCompleted = AddressOf Me.OnVersturenOperationCompleted
            End If
            ' Returns at once. The callback runs when the call completes, through the
            ' synchronization context captured when the call started.
            Me.InvokeAsync("Versturen", New Object() {xml_in_versturen}, Me.VersturenOperationCompleted, userState)
        End Sub
        
        Private Sub OnVersturenOperationCompleted(ByVal arg As Object)
            ' VersturenCompletedEvent is the event's hidden backing field; with no handlers
            ' attached, nothing is built or raised.
            If (Not (Me.VersturenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VersturenCompleted(Me, New VersturenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/rv/opvragen", RequestElementName:="opvragen", RequestNamespace:="http://www.xmlMode.net/rv/", ResponseElementName:="opvragenResponse", ResponseNamespace:="http://www.xmlMode.net/rv/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Opvragen(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in_opvragen As cRV_XMLInOpvragen) As <System.Xml.Serialization.XmlElementAttribute("xml_out_opvragen", IsNullable:=true)> cRV_XMLOutOpvragen
            ' Same pattern as Versturen: the name passed to Invoke must match this function's
            ' name.
            Dim results() As Object = Me.Invoke("Opvragen", New Object() {xml_in_opvragen})
            Return CType(results(0),cRV_XMLOutOpvragen)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cRV_XMLInOpvragen)
            Me.OpvragenAsync(xml_in_opvragen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpvragenAsync(ByVal xml_in_opvragen As cRV_XMLInOpvragen, ByVal userState As Object)
            If (Me.OpvragenOperationCompleted Is Nothing) Then
                Me.OpvragenOperationCompleted = AddressOf Me.OnOpvragenOperationCompleted
            End If
            Me.InvokeAsync("Opvragen", New Object() {xml_in_opvragen}, Me.OpvragenOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpvragenOperationCompleted(ByVal arg As Object)
            ' Skips building the arguments when no OpvragenCompleted handler is attached.
            If (Not (Me.OpvragenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpvragenCompleted(Me, New OpvragenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a string that is not an absolute
            ' URI.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cRV_XMLInVersturen
        
        ''' <summary>
        ''' Versturen request holding client and voertuig; each is omitted from the XML when
        ''' Nothing.
        ''' </summary>
        Private clientField As cClient
        
        Private voertuigField As cVoertuigInput
        
        '''<remarks/>
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
End Namespace
