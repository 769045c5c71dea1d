' Client proxy for a SOAP web service. ORX offers seven operations, each as a blocking method plus
' two Async overloads, and the classes after it are XML-serialized data types, one of them a
' request type. A blocking call hands its single request object to the base class Invoke, which
' sends it as a document/literal bare SOAP body to Url and returns the deserialized reply as
' results(0). An Async call gives the same object to InvokeAsync along with a cached completion
' callback. That callback later turns InvokeCompletedEventArgs into the operation's typed
' Completed event. The shadowed Url and UseDefaultCredentials properties share one flag, so
' credentials switched on automatically for a localhost endpoint are switched off when the
' endpoint moves, unless the caller set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesOrx
    
    ''' <summary>
    ''' The base SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync, Url and
    ''' credential handling, and every member below relies on them; WebServiceBinding ties the proxy
    ''' to the binding named orx.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="orx", [Namespace]:="http://nsp.rdc.nl/RDC/diensten")>  _
    Public Class ORX
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached SendOrPostCallback. It stays Nothing until that
        ''' operation's Async method is first called, then holds the delegate reused for every later
        ''' asynchronous call of the same operation.
        ''' </summary>
        Private aanvragenAutodemontageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private aanvragenExportKentekenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private aanvragenExportVerklaringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opnemenInBedrijfsvoorraadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opvragenVrijwaringsbewijsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opvragenBedrijfsvoorraadbewijsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opvragenWokstatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as the caller's choice. It is False only
        ''' while credentials were switched on automatically for a localhost endpoint, and the Url
        ''' setter reads it to decide whether it may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and assigning through Me.Url runs the
            ' shadowed setter below rather than the base one.
            Me.Url = My.MySettings.Default.torvoDex_nl_rdc_servicesOrx_ORX
            ' A localhost endpoint on port 1024 or above gets default credentials. The flag must
            ' be reset after that assignment, because the shadowing UseDefaultCredentials setter
            ' marks it True, and a True flag would stop a later Url change from switching the
            ' credentials back off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other starting endpoint counts as an explicit choice, so later Url changes
                ' never alter the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three hold: the current endpoint is local,
                ' the caller has not set credentials, and the new endpoint is not local. Example:
                ' an endpoint on localhost port 8080 moved to a remote host on port 443 turns
                ' UseDefaultCredentials from True to False, while a move between two localhost
                ' ports leaves it True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not through Me, so the flag stays False.
                    ' A later move back to localhost does not switch credentials on again, because
                    ' this setter only ever clears them.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored after the check, because the check must compare the old
                ' endpoint with the new one.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment by a caller, even of the current value, marks the choice
                ' explicit, and from then on the Url setter leaves credentials alone.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event fires when the matching Async call ends, whether it succeeded,
        ''' failed or was cancelled. If no handler is attached, the outcome of that call, errors
        ''' included, is dropped.
        ''' </summary>
        Public Event aanvragenAutodemontageCompleted As aanvragenAutodemontageCompletedEventHandler
        
        Public Event aanvragenExportKentekenCompleted As aanvragenExportKentekenCompletedEventHandler
        
        Public Event aanvragenExportVerklaringCompleted As aanvragenExportVerklaringCompletedEventHandler
        
        Public Event opnemenInBedrijfsvoorraadCompleted As opnemenInBedrijfsvoorraadCompletedEventHandler
        
        Public Event opvragenVrijwaringsbewijsCompleted As opvragenVrijwaringsbewijsCompletedEventHandler
        
        Public Event opvragenBedrijfsvoorraadbewijsCompleted As opvragenBedrijfsvoorraadbewijsCompletedEventHandler
        
        Public Event opvragenWokstatusCompleted As opvragenWokstatusCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Bare parameters: the argument object itself becomes the SOAP body
        ''' element, named by its XmlElement attribute, and the reply's body element is read back
        ''' into the Antw type. The six operations below follow the same pattern.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("aanvragenAutodemontage", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function aanvragenAutodemontage(<System.Xml.Serialization.XmlElementAttribute("aanvragenAutodemontage", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal aanvragenAutodemontage1 As aanvragenAutodemontage) As <System.Xml.Serialization.XmlElementAttribute("aanvragenAutodemontageAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> aanvragenAutodemontageAntw
            ' Invoke finds this method's SOAP attributes by the name given, serializes the
            ' argument array, posts it to Url and blocks until the reply arrives; a SOAP fault in
            ' the reply is thrown as a SoapException instead of being returned.
            Dim results() As Object = Me.Invoke("aanvragenAutodemontage", New Object() {aanvragenAutodemontage1})
            ' With one Bare return value, index 0 holds the deserialized reply element.
            Return CType(results(0),aanvragenAutodemontageAntw)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed event reports Nothing in its UserState.
        ''' </summary>
        Public Overloads Sub aanvragenAutodemontageAsync(ByVal aanvragenAutodemontage1 As aanvragenAutodemontage)
            Me.aanvragenAutodemontageAsync(aanvragenAutodemontage1, Nothing)
        End Sub
        
        Public Overloads Sub aanvragenAutodemontageAsync(ByVal aanvragenAutodemontage1 As aanvragenAutodemontage, ByVal userState As Object)
            ' The callback is created once and kept in the field, so repeated calls reuse one
            ' delegate instead of allocating a new one each time.
            If (Me.aanvragenAutodemontageOperationCompleted Is Nothing) Then
                Me.aanvragenAutodemontageOperationCompleted = AddressOf Me.OnaanvragenAutodemontageOperationCompleted
            End If
            ' Returns at once. The base class runs the request and later calls the callback with
            ' an InvokeCompletedEventArgs, posted through the SynchronizationContext that was
            ' current at this call, when there is one.
            Me.InvokeAsync("aanvragenAutodemontage", New Object() {aanvragenAutodemontage1}, Me.aanvragenAutodemontageOperationCompleted, userState)
        End Sub
        
        Private Sub OnaanvragenAutodemontageOperationCompleted(ByVal arg As Object)
            ' aanvragenAutodemontageCompletedEvent is the hidden backing field VB creates for the
            ' event. It is Nothing while no handler is attached, and then both the cast and the
            ' event are skipped.
            If (Not (Me.aanvragenAutodemontageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, and the
                ' typed args class decides how a handler reaches the reply.
                RaiseEvent aanvragenAutodemontageCompleted(Me, New aanvragenAutodemontageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with aanvragenExportKenteken as request element and
        ''' aanvragenExportKentekenAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("aanvragenExportKenteken", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function aanvragenExportKenteken(<System.Xml.Serialization.XmlElementAttribute("aanvragenExportKenteken", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal aanvragenExportKenteken1 As aanvragenExportKenteken) As <System.Xml.Serialization.XmlElementAttribute("aanvragenExportKentekenAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> aanvragenExportKentekenAntw
            Dim results() As Object = Me.Invoke("aanvragenExportKenteken", New Object() {aanvragenExportKenteken1})
            Return CType(results(0),aanvragenExportKentekenAntw)
        End Function
        
        Public Overloads Sub aanvragenExportKentekenAsync(ByVal aanvragenExportKenteken1 As aanvragenExportKenteken)
            Me.aanvragenExportKentekenAsync(aanvragenExportKenteken1, Nothing)
        End Sub
        
        Public Overloads Sub aanvragenExportKentekenAsync(ByVal aanvragenExportKenteken1 As aanvragenExportKenteken, ByVal userState As Object)
            If (Me.aanvragenExportKentekenOperationCompleted Is Nothing) Then
                Me.aanvragenExportKentekenOperationCompleted = AddressOf Me.OnaanvragenExportKentekenOperationCompleted
            End If
            ' Uses this operation's own callback field, so completions of different operations
            ' never share a handler.
            Me.InvokeAsync("aanvragenExportKenteken", New Object() {aanvragenExportKenteken1}, Me.aanvragenExportKentekenOperationCompleted, userState)
        End Sub
        
        Private Sub OnaanvragenExportKentekenOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to aanvragenExportKentekenCompleted.
            If (Not (Me.aanvragenExportKentekenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent aanvragenExportKentekenCompleted(Me, New aanvragenExportKentekenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with aanvragenExportVerklaring as request element and
        ''' aanvragenExportVerklaringAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("aanvragenExportVerklaring", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function aanvragenExportVerklaring(<System.Xml.Serialization.XmlElementAttribute("aanvragenExportVerklaring", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal aanvragenExportVerklaring1 As aanvragenExportVerklaring) As <System.Xml.Serialization.XmlElementAttribute("aanvragenExportVerklaringAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> aanvragenExportVerklaringAntw
            Dim results() As Object = Me.Invoke("aanvragenExportVerklaring", New Object() {aanvragenExportVerklaring1})
            Return CType(results(0),aanvragenExportVerklaringAntw)
        End Function
        
        Public Overloads Sub aanvragenExportVerklaringAsync(ByVal aanvragenExportVerklaring1 As aanvragenExportVerklaring)
            Me.aanvragenExportVerklaringAsync(aanvragenExportVerklaring1, Nothing)
        End Sub
        
        Public Overloads Sub aanvragenExportVerklaringAsync(ByVal aanvragenExportVerklaring1 As aanvragenExportVerklaring, ByVal userState As Object)
            If (Me.aanvragenExportVerklaringOperationCompleted Is Nothing) Then
                Me.aanvragenExportVerklaringOperationCompleted = AddressOf Me.OnaanvragenExportVerklaringOperationCompleted
            End If
            ' The operation name passed here must match the SoapDocumentMethod name above, because
            ' the base class locates the method's serialization settings by it.
            Me.InvokeAsync("aanvragenExportVerklaring", New Object() {aanvragenExportVerklaring1}, Me.aanvragenExportVerklaringOperationCompleted, userState)
        End Sub
        
        Private Sub OnaanvragenExportVerklaringOperationCompleted(ByVal arg As Object)
            If (Not (Me.aanvragenExportVerklaringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent aanvragenExportVerklaringCompleted(Me, New aanvragenExportVerklaringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with opnemenInBedrijfsvoorraad as request element and
        ''' opnemenInBedrijfsvoorraadAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opnemenInBedrijfsvoorraad", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function opnemenInBedrijfsvoorraad(<System.Xml.Serialization.XmlElementAttribute("opnemenInBedrijfsvoorraad", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opnemenInBedrijfsvoorraad1 As opnemenInBedrijfsvoorraad) As <System.Xml.Serialization.XmlElementAttribute("opnemenInBedrijfsvoorraadAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opnemenInBedrijfsvoorraadAntw
            Dim results() As Object = Me.Invoke("opnemenInBedrijfsvoorraad", New Object() {opnemenInBedrijfsvoorraad1})
            Return CType(results(0),opnemenInBedrijfsvoorraadAntw)
        End Function
        
        Public Overloads Sub opnemenInBedrijfsvoorraadAsync(ByVal opnemenInBedrijfsvoorraad1 As opnemenInBedrijfsvoorraad)
            Me.opnemenInBedrijfsvoorraadAsync(opnemenInBedrijfsvoorraad1, Nothing)
        End Sub
        
        Public Overloads Sub opnemenInBedrijfsvoorraadAsync(ByVal opnemenInBedrijfsvoorraad1 As opnemenInBedrijfsvoorraad, ByVal userState As Object)
            If (Me.opnemenInBedrijfsvoorraadOperationCompleted Is Nothing) Then
                Me.opnemenInBedrijfsvoorraadOperationCompleted = AddressOf Me.OnopnemenInBedrijfsvoorraadOperationCompleted
            End If
            ' userState comes back unchanged in the Completed event and lets a caller tell
            ' overlapping calls apart.
            Me.InvokeAsync("opnemenInBedrijfsvoorraad", New Object() {opnemenInBedrijfsvoorraad1}, Me.opnemenInBedrijfsvoorraadOperationCompleted, userState)
        End Sub
        
        Private Sub OnopnemenInBedrijfsvoorraadOperationCompleted(ByVal arg As Object)
            If (Not (Me.opnemenInBedrijfsvoorraadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opnemenInBedrijfsvoorraadCompleted(Me, New opnemenInBedrijfsvoorraadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with opvragenVrijwaringsbewijs as request element and
        ''' opvragenVrijwaringsbewijsAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenVrijwaringsbewijs", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function opvragenVrijwaringsbewijs(<System.Xml.Serialization.XmlElementAttribute("opvragenVrijwaringsbewijs", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvragenVrijwaringsbewijs1 As opvragenVrijwaringsbewijs) As <System.Xml.Serialization.XmlElementAttribute("opvragenVrijwaringsbewijsAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvragenVrijwaringsbewijsAntw
            Dim results() As Object = Me.Invoke("opvragenVrijwaringsbewijs", New Object() {opvragenVrijwaringsbewijs1})
            Return CType(results(0),opvragenVrijwaringsbewijsAntw)
        End Function
        
        Public Overloads Sub opvragenVrijwaringsbewijsAsync(ByVal opvragenVrijwaringsbewijs1 As opvragenVrijwaringsbewijs)
            Me.opvragenVrijwaringsbewijsAsync(opvragenVrijwaringsbewijs1, Nothing)
        End Sub
        
        Public Overloads Sub opvragenVrijwaringsbewijsAsync(ByVal opvragenVrijwaringsbewijs1 As opvragenVrijwaringsbewijs, ByVal userState As Object)
            If (Me.opvragenVrijwaringsbewijsOperationCompleted Is Nothing) Then
                Me.opvragenVrijwaringsbewijsOperationCompleted = AddressOf Me.OnopvragenVrijwaringsbewijsOperationCompleted
            End If
            Me.InvokeAsync("opvragenVrijwaringsbewijs", New Object() {opvragenVrijwaringsbewijs1}, Me.opvragenVrijwaringsbewijsOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvragenVrijwaringsbewijsOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvragenVrijwaringsbewijsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args are built only after the cast, so arg must be the
                ' InvokeCompletedEventArgs the base class passes to completion callbacks.
                RaiseEvent opvragenVrijwaringsbewijsCompleted(Me, New opvragenVrijwaringsbewijsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with opvragenBedrijfsvoorraadbewijs as request element and
        ''' opvragenBedrijfsvoorraadbewijsAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenBedrijfsvoorraadbewijs", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function opvragenBedrijfsvoorraadbewijs(<System.Xml.Serialization.XmlElementAttribute("opvragenBedrijfsvoorraadbewijs", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvragenBedrijfsvoorraadbewijs1 As opvragenBedrijfsvoorraadbewijs) As <System.Xml.Serialization.XmlElementAttribute("opvragenBedrijfsvoorraadbewijsAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvragenBedrijfsvoorraadbewijsAntw
            Dim results() As Object = Me.Invoke("opvragenBedrijfsvoorraadbewijs", New Object() {opvragenBedrijfsvoorraadbewijs1})
            Return CType(results(0),opvragenBedrijfsvoorraadbewijsAntw)
        End Function
        
        Public Overloads Sub opvragenBedrijfsvoorraadbewijsAsync(ByVal opvragenBedrijfsvoorraadbewijs1 As opvragenBedrijfsvoorraadbewijs)
            Me.opvragenBedrijfsvoorraadbewijsAsync(opvragenBedrijfsvoorraadbewijs1, Nothing)
        End Sub
        
        Public Overloads Sub opvragenBedrijfsvoorraadbewijsAsync(ByVal opvragenBedrijfsvoorraadbewijs1 As opvragenBedrijfsvoorraadbewijs, ByVal userState As Object)
            If (Me.opvragenBedrijfsvoorraadbewijsOperationCompleted Is Nothing) Then
                Me.opvragenBedrijfsvoorraadbewijsOperationCompleted = AddressOf Me.OnopvragenBedrijfsvoorraadbewijsOperationCompleted
            End If
            Me.InvokeAsync("opvragenBedrijfsvoorraadbewijs", New Object() {opvragenBedrijfsvoorraadbewijs1}, Me.opvragenBedrijfsvoorraadbewijsOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvragenBedrijfsvoorraadbewijsOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvragenBedrijfsvoorraadbewijsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvragenBedrijfsvoorraadbewijsCompleted(Me, New opvragenBedrijfsvoorraadbewijsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern, with opvragenWokstatus as request element and
        ''' opvragenWokstatusAntw as reply element.
        ''' </summary>
        <ActivateExtensionAttribute(Active:=true),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("opvragenWokstatus", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function opvragenWokstatus(<System.Xml.Serialization.XmlElementAttribute("opvragenWokstatus", [Namespace]:="http://nsp.rdc.nl/RDC")> ByVal opvragenWokstatus1 As opvragenWokstatus) As <System.Xml.Serialization.XmlElementAttribute("opvragenWokstatusAntw", [Namespace]:="http://nsp.rdc.nl/RDC")> opvragenWokstatusAntw
            Dim results() As Object = Me.Invoke("opvragenWokstatus", New Object() {opvragenWokstatus1})
            Return CType(results(0),opvragenWokstatusAntw)
        End Function
        
        Public Overloads Sub opvragenWokstatusAsync(ByVal opvragenWokstatus1 As opvragenWokstatus)
            Me.opvragenWokstatusAsync(opvragenWokstatus1, Nothing)
        End Sub
        
        Public Overloads Sub opvragenWokstatusAsync(ByVal opvragenWokstatus1 As opvragenWokstatus, ByVal userState As Object)
            If (Me.opvragenWokstatusOperationCompleted Is Nothing) Then
                Me.opvragenWokstatusOperationCompleted = AddressOf Me.OnopvragenWokstatusOperationCompleted
            End If
            Me.InvokeAsync("opvragenWokstatus", New Object() {opvragenWokstatus1}, Me.opvragenWokstatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnopvragenWokstatusOperationCompleted(ByVal arg As Object)
            ' As with the other operations, nothing is raised when opvragenWokstatusCompleted has
            ' no handler.
            If (Not (Me.opvragenWokstatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvragenWokstatusCompleted(Me, New opvragenWokstatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with
        ''' this same userState; that call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local: localhost as host and a port of 1024 or more.
        ''' Both the constructor and the Url setter depend on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, and the String.Empty instance itself, return False before any URI parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException, which reaches the constructor or Url setter that called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host match ignores case, so LOCALHOST matches, but a loopback IP address does
            ' not. Example: localhost on port 8080 gives True; localhost on the default HTTP port
            ' 80 gives False, because 80 is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for aanvragenAutodemontage. AnonymousType means XmlSerializer writes it without
    ''' its own type name, as the content of the request element declared on the proxy method.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenAutodemontage
        
        ''' <summary>
        ''' Each backing field is a plain store with no validation, and the XML mapping sits on the
        ''' properties below.
        ''' </summary>
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        ''' <summary>
        ''' Both Tellerstand and GeenTeller live on one request; the class itself does not stop a
        ''' caller from setting both or neither.
        ''' </summary>
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        Private chassisnummerField As String
        
        Private referentieField As String
        
        ''' <summary>
        ''' Kept as a String while mapped to the XSD nonNegativeInteger type, so no .NET numeric
        ''' range applies on this side, and the text is written as given.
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference-typed properties left at Nothing are left out of the serialized request, so a
        ''' caller sets only the fields it needs.
        ''' </summary>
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
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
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
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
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
        
        ''' <summary>
        ''' Serialized as an attribute of the request element rather than as a child element; at
        ''' Nothing the attribute is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Meter reading type: Eenheid goes into an attribute, and Value becomes the element's text
    ''' content.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class TellerstandSpecificatie
        
        Private eenheidField As TellerstandEenheid
        
        Private valueField As String
        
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
        ''' XmlText puts Value directly inside the element, with no child element of its own. It is
        ''' a String typed as nonNegativeInteger, so digits are passed through as written.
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
    
    ''' <summary>
    ''' Data type with vehicle-related fields. Its Date properties are value types with no matching
    ''' Specified members, so XmlSerializer always writes them, even when unset.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class VoertuigORX
        
        Private chassisnummerField As String
        
        Private datumEersteToelatingField As Date
        
        Private rDWVoertuigStatusBeginDatumField As Date
        
        Private rDWVoertuigStatusBeginTijdField As Date
        
        Private rDWVoertuigStatusField As String
        
        Private soortMeldendeInstantieField As System.Nullable(Of SoortMeldendeInstantie)
        
        Private meldendeInstantieField As String
        
        Private transactiecodeExportField As String
        
        Public Property Chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The date XSD type writes only the calendar date, and any time of day held in the Date is
        ''' dropped.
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property RDWVoertuigStatusBeginDatum() As Date
            Get
                Return Me.rDWVoertuigStatusBeginDatumField
            End Get
            Set
                Me.rDWVoertuigStatusBeginDatumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The time XSD type writes only the time of day, so the date part of this Date carries no
        ''' meaning after serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property RDWVoertuigStatusBeginTijd() As Date
            Get
                Return Me.rDWVoertuigStatusBeginTijdField
            End Get
            Set
                Me.rDWVoertuigStatusBeginTijdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWVoertuigStatus() As String
            Get
                Return Me.rDWVoertuigStatusField
            End Get
            Set
                Me.rDWVoertuigStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable, so a value of Nothing leaves the element out, unlike the non-nullable Date
        ''' properties above.
        ''' </summary>
        Public Property SoortMeldendeInstantie() As System.Nullable(Of SoortMeldendeInstantie)
            Get
                Return Me.soortMeldendeInstantieField
            End Get
            Set
                Me.soortMeldendeInstantieField = value
            End Set
        End Property
        
        Public Property MeldendeInstantie() As String
            Get
                Return Me.meldendeInstantieField
            End Get
            Set
                Me.meldendeInstantieField = value
            End Set
        End Property
        
        Public Property TransactiecodeExport() As String
            Get
                Return Me.transactiecodeExportField
            End Get
            Set
                Me.transactiecodeExportField = value
            End Set
        End Property
    End Class
    
End Namespace
