' Client proxy for a SOAP service with one operation, xmlaanroep, that takes one string and
' returns one string. The operation can be called synchronously through Invoke, or asynchronously
' through InvokeAsync with the result raised as xmlaanroepCompleted carrying
' xmlaanroepCompletedEventArgs. Url and UseDefaultCredentials shadow the base properties so the
' class can record whether credentials were chosen by a caller. With that record, moving away from
' a localhost endpoint drops default credentials that were only set automatically.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.accxml
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="XML-NapBinding", [Namespace]:="http://www.rdc.nl/RDCElementen.xsd")>  _
    Public Class XMLNap
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused for every call after that.
        ''' </summary>
        Private xmlaanroepOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This fixed endpoint is not localhost, so the Else branch runs and the flag starts
            ' True.
            Me.Url = "https://services.rdc.nl/nap/2.0"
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
                ' Default credentials are cleared only when moving from a localhost URL to a
                ' non-local one while the flag is still False, for example from localhost on port
                ' 8080 to another host.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                ' Any assignment, even of the current value, marks the choice as explicit, which
                ' stops the Url setter from clearing it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event xmlaanroepCompleted As xmlaanroepCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://accxml.rdc.nl/server.php", RequestNamespace:="http://www.w3.org/2001/XMLSchema", ResponseNamespace:="http://www.w3.org/2001/XMLSchema")>  _
        Public Function xmlaanroep(ByVal inputString As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The response comes back as an array of parts; the first element is the "return"
            ' element, cast to String.
            Dim results() As Object = Me.Invoke("xmlaanroep", New Object() {inputString})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub xmlaanroepAsync(ByVal inputString As String)
            Me.xmlaanroepAsync(inputString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub xmlaanroepAsync(ByVal inputString As String, ByVal userState As Object)
            If (Me.xmlaanroepOperationCompleted Is Nothing) Then
                Me.xmlaanroepOperationCompleted = AddressOf Me.OnxmlaanroepOperationCompleted
            End If
            ' InvokeAsync delivers completion to the callback through the caller's synchronization
            ' context, which is the UI thread when called from a form.
            Me.InvokeAsync("xmlaanroep", New Object() {inputString}, Me.xmlaanroepOperationCompleted, userState)
        End Sub
        
        Private Sub OnxmlaanroepOperationCompleted(ByVal arg As Object)
            ' xmlaanroepCompletedEvent is the event's backing delegate; with no subscriber the
            ' result is discarded without building event args.
            If (Not (Me.xmlaanroepCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent xmlaanroepCompleted(Me, New xmlaanroepCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Pass the same userState given to xmlaanroepAsync; calls started with the
            ' one-argument overload carry Nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A non-empty relative or malformed URL makes New Uri throw UriFormatException, which
            ' propagates out of the Url setter or constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class xmlaanroepCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so check Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
