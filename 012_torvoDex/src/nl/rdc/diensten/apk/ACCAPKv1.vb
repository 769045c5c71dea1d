' Acts as a typed client for a SOAP service in the urn:apkserver namespace, with ten operations
' that each send one request object named Vraag and get back one response object. Each operation
' comes in three forms: a blocking function that calls the base Invoke and casts the first result,
' a pair of Async overloads that call InvokeAsync with a delegate cached on first use, and a
' private handler that turns the base InvokeCompletedEventArgs into that operation's own Completed
' event. The Url and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly
' flag. Through it, Windows credentials that were switched on automatically for a localhost
' endpoint are switched off again when the URL moves elsewhere, while a caller's own choice is
' kept.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.apk
    
    ''' <summary>
    ''' Sets the binding name and namespace the base protocol uses for every operation below. The
    ''' XmlInclude of Array lets the serializer accept Array-typed values, and ComVisible false
    ''' keeps the class out of COM exports.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="apkdienstenPortTypeSOAPHTTPBinding", [Namespace]:="urn:apkserver"),  _
     System.Xml.Serialization.XmlInclude(GetType(Array)),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class ACCAPKv1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one cached SendOrPostCallback per operation, here and in the nine fields that
        ''' follow. Each is created on the first asynchronous call of its operation and then reused,
        ''' so later calls hand the same delegate to InvokeAsync.
        ''' </summary>
        Private raadplegenVoertuiggegevensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private meldenApkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private raadplegenApkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opvragenKeuringsinstantieOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wijzigenadresgegevensKeurmeesterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wijzigenPincodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private bevestigingSteekproefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private aanvraagnietgezieneSteekproefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private raadplegenRoetgegevensOperationCompleted As System.Threading.SendOrPostCallback
        
        Private overzichtKeuringenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned credentials on for a local endpoint; any
        ''' write through the shadowed UseDefaultCredentials makes it true. The Url setter reads it
        ''' to decide whether it may undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at its fixed default endpoint. A caller can change Url afterwards, and
        ''' that change goes through the shadowed setter below.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://rdwservices.rdc.nl/apk/1.0"
            ' The default endpoint is https without an explicit port, so its port is 443, which is
            ' below 1024, and its host is not localhost. The Else branch therefore runs, and later
            ' Url changes never reset credentials unless the constructor's endpoint was local.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowed setter just called forced the flag to true as a side effect.
                ' Resetting it after that call records that the credentials were turned on
                ' automatically, so a later move to a non-local Url may turn them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so this logic runs only when the proxy is used through an ACCAPKv1
        ''' reference. Setting Url through a SoapHttpClientProtocol reference goes straight to the
        ''' base property and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when three things hold: the current URL is
                ' local, the flag shows they were set automatically, and the new URL is not local.
                ' Example: moving from localhost on port 8080 to a remote host with untouched
                ' credentials turns them off. The same move after a caller has assigned
                ' UseDefaultCredentials leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays false; going through the shadowed
                    ' property would mark the change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check has to compare the old MyBase.Url
                ' with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write, even one that repeats the current value, marks the credentials as chosen by
        ''' the caller. From then on the Url setter will not change them.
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
        ''' Raised once per completed asynchronous call of the matching operation, by its private
        ''' On...OperationCompleted handler. The same holds for the nine events below.
        ''' </summary>
        Public Event raadplegenVoertuiggegevensCompleted As raadplegenVoertuiggegevensCompletedEventHandler
        
        Public Event meldenApkCompleted As meldenApkCompletedEventHandler
        
        Public Event raadplegenApkCompleted As raadplegenApkCompletedEventHandler
        
        Public Event opvragenKeuringsinstantieCompleted As opvragenKeuringsinstantieCompletedEventHandler
        
        Public Event wijzigenadresgegevensKeurmeesterCompleted As wijzigenadresgegevensKeurmeesterCompletedEventHandler
        
        Public Event wijzigenPincodeCompleted As wijzigenPincodeCompletedEventHandler
        
        Public Event bevestigingSteekproefCompleted As bevestigingSteekproefCompletedEventHandler
        
        Public Event aanvraagnietgezieneSteekproefCompleted As aanvraagnietgezieneSteekproefCompletedEventHandler
        
        Public Event raadplegenRoetgegevensCompleted As raadplegenRoetgegevensCompletedEventHandler
        
        Public Event overzichtKeuringenCompleted As overzichtKeuringenCompletedEventHandler
        
        ''' <summary>
        ''' Uses document/literal wrapped style. The request body is an element named after the
        ''' operation in urn:apkserver wrapping the Vraag parameter, the reply is read from the
        ''' element named by the XmlElementAttribute on the return type, and the first argument is
        ''' the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#raadplegenVoertuiggegevens", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function raadplegenVoertuiggegevens(ByVal Vraag As RV_Aanvraag) As <System.Xml.Serialization.XmlElementAttribute("RAADPLEGENVOERTUIGGEGEVENSANTWOORD")> RAADPLEGENVOERTUIGGEGEVENSANTWOORD
            ' Invoke looks up the operation's metadata by this method name, so the string must
            ' stay equal to the function's own name. A SOAP fault or transport error comes out of
            ' this call as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("raadplegenVoertuiggegevens", New Object() {Vraag})
            ' The wrapped response has a single part, so only results(0) is read. If the reply
            ' element is absent, that entry is Nothing and CType passes Nothing to the caller.
            Return CType(results(0),RAADPLEGENVOERTUIGGEGEVENSANTWOORD)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, which leaves the caller no token of its own to pass to
        ''' CancelAsync for this call.
        ''' </summary>
        Public Overloads Sub raadplegenVoertuiggegevensAsync(ByVal Vraag As RV_Aanvraag)
            Me.raadplegenVoertuiggegevensAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState is passed unchanged to the Completed event's UserState, and it is also the
        ''' key CancelAsync uses to find this pending call.
        ''' </summary>
        Public Overloads Sub raadplegenVoertuiggegevensAsync(ByVal Vraag As RV_Aanvraag, ByVal userState As Object)
            ' Creates the delegate lazily, the first time this operation is started
            ' asynchronously.
            If (Me.raadplegenVoertuiggegevensOperationCompleted Is Nothing) Then
                Me.raadplegenVoertuiggegevensOperationCompleted = AddressOf Me.OnraadplegenVoertuiggegevensOperationCompleted
            End If
            ' Returns at once. When the call ends in success, fault or cancellation, the base
            ' class posts the cached callback through the synchronization context that was current
            ' at this point, passing an InvokeCompletedEventArgs.
            Me.InvokeAsync("raadplegenVoertuiggegevens", New Object() {Vraag}, Me.raadplegenVoertuiggegevensOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call. The base class always passes an
        ''' InvokeCompletedEventArgs as arg, which is why the cast below holds.
        ''' </summary>
        Private Sub OnraadplegenVoertuiggegevensOperationCompleted(ByVal arg As Object)
            ' raadplegenVoertuiggegevensCompletedEvent is the hidden delegate field Visual Basic
            ' declares for the event. It is Nothing while no handler is attached, and in that case
            ' the outcome of the call is silently dropped.
            If (Not (Me.raadplegenVoertuiggegevensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own
                ' event-args type. A fault or cancellation reaches the handler here through Error
                ' or Cancelled instead of being thrown.
                RaiseEvent raadplegenVoertuiggegevensCompleted(Me, New raadplegenVoertuiggegevensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction string, the Invoke name and the method name move together. Renaming only
        ''' one of them makes the request no longer match this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#meldenApk", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function meldenApk(ByVal Vraag As Melden_Apk) As <System.Xml.Serialization.XmlElementAttribute("MELDENAPKANTWOORD")> MELDENAPKANTWOORD
            ' Sends a Melden_Apk request wrapped in a meldenApk element; exceptions from the base
            ' Invoke propagate unchanged to the caller.
            Dim results() As Object = Me.Invoke("meldenApk", New Object() {Vraag})
            Return CType(results(0),MELDENAPKANTWOORD)
        End Function
        
        Public Overloads Sub meldenApkAsync(ByVal Vraag As Melden_Apk)
            Me.meldenApkAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the vehicle-data call. Several calls may be in flight at
        ''' once, each told apart only by its userState.
        ''' </summary>
        Public Overloads Sub meldenApkAsync(ByVal Vraag As Melden_Apk, ByVal userState As Object)
            If (Me.meldenApkOperationCompleted Is Nothing) Then
                Me.meldenApkOperationCompleted = AddressOf Me.OnmeldenApkOperationCompleted
            End If
            Me.InvokeAsync("meldenApk", New Object() {Vraag}, Me.meldenApkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without a subscriber to meldenApkCompleted, a finished call leaves no trace, including
        ''' any error it carried.
        ''' </summary>
        Private Sub OnmeldenApkOperationCompleted(ByVal arg As Object)
            If (Not (Me.meldenApkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent meldenApkCompleted(Me, New meldenApkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element name RAADPLEGENAPKANTWOORD must match what the service returns, or
        ''' deserialization yields no result object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#raadplegenApk", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function raadplegenApk(ByVal Vraag As Raadplegen_Apk) As <System.Xml.Serialization.XmlElementAttribute("RAADPLEGENAPKANTWOORD")> RAADPLEGENAPKANTWOORD
            Dim results() As Object = Me.Invoke("raadplegenApk", New Object() {Vraag})
            Return CType(results(0),RAADPLEGENAPKANTWOORD)
        End Function
        
        Public Overloads Sub raadplegenApkAsync(ByVal Vraag As Raadplegen_Apk)
            Me.raadplegenApkAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached delegate on every call after the first, so all pending raadplegenApk
        ''' calls share one callback.
        ''' </summary>
        Public Overloads Sub raadplegenApkAsync(ByVal Vraag As Raadplegen_Apk, ByVal userState As Object)
            If (Me.raadplegenApkOperationCompleted Is Nothing) Then
                Me.raadplegenApkOperationCompleted = AddressOf Me.OnraadplegenApkOperationCompleted
            End If
            Me.InvokeAsync("raadplegenApk", New Object() {Vraag}, Me.raadplegenApkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion args into raadplegenApkCompletedEventArgs, keeping Error and
        ''' Cancelled so handlers can check them before reading results.
        ''' </summary>
        Private Sub OnraadplegenApkOperationCompleted(ByVal arg As Object)
            If (Not (Me.raadplegenApkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent raadplegenApkCompleted(Me, New raadplegenApkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name string and the Opvragen_KI parameter type define the request element;
        ''' changing either changes what is sent over the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#opvragenKeuringsinstantie", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function opvragenKeuringsinstantie(ByVal Vraag As Opvragen_KI) As <System.Xml.Serialization.XmlElementAttribute("OPVRAGENKEURINGSINSTANTIEANTWOORD")> OPVRAGENKEURINGSINSTANTIEANTWOORD
            Dim results() As Object = Me.Invoke("opvragenKeuringsinstantie", New Object() {Vraag})
            Return CType(results(0),OPVRAGENKEURINGSINSTANTIEANTWOORD)
        End Function
        
        Public Overloads Sub opvragenKeuringsinstantieAsync(ByVal Vraag As Opvragen_KI)
            Me.opvragenKeuringsinstantieAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here is the only way to match a completion event or a CancelAsync
        ''' call to this particular request.
        ''' </summary>
        Public Overloads Sub opvragenKeuringsinstantieAsync(ByVal Vraag As Opvragen_KI, ByVal userState As Object)
            If (Me.opvragenKeuringsinstantieOperationCompleted Is Nothing) Then
                Me.opvragenKeuringsinstantieOperationCompleted = AddressOf Me.OnopvragenKeuringsinstantieOperationCompleted
            End If
            Me.InvokeAsync("opvragenKeuringsinstantie", New Object() {Vraag}, Me.opvragenKeuringsinstantieOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires opvragenKeuringsinstantieCompleted only when a handler exists; otherwise the
        ''' completion is ignored.
        ''' </summary>
        Private Sub OnopvragenKeuringsinstantieOperationCompleted(ByVal arg As Object)
            If (Not (Me.opvragenKeuringsinstantieCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opvragenKeuringsinstantieCompleted(Me, New opvragenKeuringsinstantieCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal style; the request carries a Wijzigen_adr_Keurmeester object as its
        ''' single Vraag part.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#wijzigenadresgegevensKeurmeester", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function wijzigenadresgegevensKeurmeester(ByVal Vraag As Wijzigen_adr_Keurmeester) As <System.Xml.Serialization.XmlElementAttribute("WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD")> WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD
            ' The result array is indexed at 0 because the wrapped response contains exactly one
            ' return part.
            Dim results() As Object = Me.Invoke("wijzigenadresgegevensKeurmeester", New Object() {Vraag})
            Return CType(results(0),WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD)
        End Function
        
        Public Overloads Sub wijzigenadresgegevensKeurmeesterAsync(ByVal Vraag As Wijzigen_adr_Keurmeester)
            Me.wijzigenadresgegevensKeurmeesterAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is bound to this instance, so completion events are raised on the same
        ''' proxy that started the call.
        ''' </summary>
        Public Overloads Sub wijzigenadresgegevensKeurmeesterAsync(ByVal Vraag As Wijzigen_adr_Keurmeester, ByVal userState As Object)
            If (Me.wijzigenadresgegevensKeurmeesterOperationCompleted Is Nothing) Then
                Me.wijzigenadresgegevensKeurmeesterOperationCompleted = AddressOf Me.OnwijzigenadresgegevensKeurmeesterOperationCompleted
            End If
            Me.InvokeAsync("wijzigenadresgegevensKeurmeester", New Object() {Vraag}, Me.wijzigenadresgegevensKeurmeesterOperationCompleted, userState)
        End Sub
        
        Private Sub OnwijzigenadresgegevensKeurmeesterOperationCompleted(ByVal arg As Object)
            If (Not (Me.wijzigenadresgegevensKeurmeesterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wijzigenadresgegevensKeurmeesterCompleted(Me, New wijzigenadresgegevensKeurmeesterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The method name wijzigenPincode doubles as the Invoke key and the request element name,
        ''' so the three stay equal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#wijzigenPincode", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function wijzigenPincode(ByVal Vraag As Wijzigen_Pin) As <System.Xml.Serialization.XmlElementAttribute("WIJZIGENPINCODEANTWOORD")> WIJZIGENPINCODEANTWOORD
            Dim results() As Object = Me.Invoke("wijzigenPincode", New Object() {Vraag})
            Return CType(results(0),WIJZIGENPINCODEANTWOORD)
        End Function
        
        Public Overloads Sub wijzigenPincodeAsync(ByVal Vraag As Wijzigen_Pin)
            Me.wijzigenPincodeAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the request in a one-element array, matching the single parameter the SOAP method
        ''' declares.
        ''' </summary>
        Public Overloads Sub wijzigenPincodeAsync(ByVal Vraag As Wijzigen_Pin, ByVal userState As Object)
            If (Me.wijzigenPincodeOperationCompleted Is Nothing) Then
                Me.wijzigenPincodeOperationCompleted = AddressOf Me.OnwijzigenPincodeOperationCompleted
            End If
            Me.InvokeAsync("wijzigenPincode", New Object() {Vraag}, Me.wijzigenPincodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnwijzigenPincodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.wijzigenPincodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wijzigenPincodeCompleted(Me, New wijzigenPincodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter type is spelled Bevstiging_steekproef while the operation is
        ''' bevestigingSteekproef. Both names are used as they stand, because the request element
        ''' follows the operation name, not the type name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#bevestigingSteekproef", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function bevestigingSteekproef(ByVal Vraag As Bevstiging_steekproef) As <System.Xml.Serialization.XmlElementAttribute("BEVESTIGINGSTEEKPROEFANTWOORD")> BEVESTIGINGSTEEKPROEFANTWOORD
            Dim results() As Object = Me.Invoke("bevestigingSteekproef", New Object() {Vraag})
            Return CType(results(0),BEVESTIGINGSTEEKPROEFANTWOORD)
        End Function
        
        Public Overloads Sub bevestigingSteekproefAsync(ByVal Vraag As Bevstiging_steekproef)
            Me.bevestigingSteekproefAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the other operations, a Nothing userState is allowed and is reported back as the
        ''' UserState of the completion event.
        ''' </summary>
        Public Overloads Sub bevestigingSteekproefAsync(ByVal Vraag As Bevstiging_steekproef, ByVal userState As Object)
            If (Me.bevestigingSteekproefOperationCompleted Is Nothing) Then
                Me.bevestigingSteekproefOperationCompleted = AddressOf Me.OnbevestigingSteekproefOperationCompleted
            End If
            Me.InvokeAsync("bevestigingSteekproef", New Object() {Vraag}, Me.bevestigingSteekproefOperationCompleted, userState)
        End Sub
        
        Private Sub OnbevestigingSteekproefOperationCompleted(ByVal arg As Object)
            If (Not (Me.bevestigingSteekproefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bevestigingSteekproefCompleted(Me, New bevestigingSteekproefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation and its reply element AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD are named in
        ''' the attribute and the return XmlElementAttribute respectively.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#aanvraagnietgezieneSteekproef", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function aanvraagnietgezieneSteekproef(ByVal Vraag As Aanvraag_ng_steekproef) As <System.Xml.Serialization.XmlElementAttribute("AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD")> AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD
            Dim results() As Object = Me.Invoke("aanvraagnietgezieneSteekproef", New Object() {Vraag})
            Return CType(results(0),AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD)
        End Function
        
        Public Overloads Sub aanvraagnietgezieneSteekproefAsync(ByVal Vraag As Aanvraag_ng_steekproef)
            Me.aanvraagnietgezieneSteekproefAsync(Vraag, Nothing)
        End Sub
        
        Public Overloads Sub aanvraagnietgezieneSteekproefAsync(ByVal Vraag As Aanvraag_ng_steekproef, ByVal userState As Object)
            If (Me.aanvraagnietgezieneSteekproefOperationCompleted Is Nothing) Then
                Me.aanvraagnietgezieneSteekproefOperationCompleted = AddressOf Me.OnaanvraagnietgezieneSteekproefOperationCompleted
            End If
            Me.InvokeAsync("aanvraagnietgezieneSteekproef", New Object() {Vraag}, Me.aanvraagnietgezieneSteekproefOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Checks the hidden aanvraagnietgezieneSteekproefCompletedEvent field first, so no
        ''' event-args object is built when nobody listens.
        ''' </summary>
        Private Sub OnaanvraagnietgezieneSteekproefOperationCompleted(ByVal arg As Object)
            If (Not (Me.aanvraagnietgezieneSteekproefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent aanvraagnietgezieneSteekproefCompleted(Me, New aanvraagnietgezieneSteekproefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Raadplegen_roetgegevens request; a fault from the service surfaces as an
        ''' exception thrown by Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#raadplegenRoetgegevens", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function raadplegenRoetgegevens(ByVal Vraag As Raadplegen_roetgegevens) As <System.Xml.Serialization.XmlElementAttribute("RAADPLEGENROETGEGEVENSANTWOORD")> RAADPLEGENROETGEGEVENSANTWOORD
            Dim results() As Object = Me.Invoke("raadplegenRoetgegevens", New Object() {Vraag})
            Return CType(results(0),RAADPLEGENROETGEGEVENSANTWOORD)
        End Function
        
        Public Overloads Sub raadplegenRoetgegevensAsync(ByVal Vraag As Raadplegen_roetgegevens)
            Me.raadplegenRoetgegevensAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its delegate independently of the other operations, so starting one operation
        ''' never affects another's callback.
        ''' </summary>
        Public Overloads Sub raadplegenRoetgegevensAsync(ByVal Vraag As Raadplegen_roetgegevens, ByVal userState As Object)
            If (Me.raadplegenRoetgegevensOperationCompleted Is Nothing) Then
                Me.raadplegenRoetgegevensOperationCompleted = AddressOf Me.OnraadplegenRoetgegevensOperationCompleted
            End If
            Me.InvokeAsync("raadplegenRoetgegevens", New Object() {Vraag}, Me.raadplegenRoetgegevensOperationCompleted, userState)
        End Sub
        
        Private Sub OnraadplegenRoetgegevensOperationCompleted(ByVal arg As Object)
            If (Not (Me.raadplegenRoetgegevensCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent raadplegenRoetgegevensCompleted(Me, New raadplegenRoetgegevensCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last operation follows the same pattern; the reply is expected in an
        ''' OVERZICHTKEURINGENANTWOORD element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:apkserver#overzichtKeuringen", RequestNamespace:="urn:apkserver", ResponseNamespace:="urn:apkserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function overzichtKeuringen(ByVal Vraag As Overzicht_keuringen) As <System.Xml.Serialization.XmlElementAttribute("OVERZICHTKEURINGENANTWOORD")> OVERZICHTKEURINGENANTWOORD
            Dim results() As Object = Me.Invoke("overzichtKeuringen", New Object() {Vraag})
            ' An absent reply element gives Nothing here instead of an exception, so callers
            ' should expect a possible Nothing result.
            Return CType(results(0),OVERZICHTKEURINGENANTWOORD)
        End Function
        
        Public Overloads Sub overzichtKeuringenAsync(ByVal Vraag As Overzicht_keuringen)
            Me.overzichtKeuringenAsync(Vraag, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState keys this call for CancelAsync and comes back in
        ''' overzichtKeuringenCompleted.
        ''' </summary>
        Public Overloads Sub overzichtKeuringenAsync(ByVal Vraag As Overzicht_keuringen, ByVal userState As Object)
            If (Me.overzichtKeuringenOperationCompleted Is Nothing) Then
                Me.overzichtKeuringenOperationCompleted = AddressOf Me.OnoverzichtKeuringenOperationCompleted
            End If
            Me.InvokeAsync("overzichtKeuringen", New Object() {Vraag}, Me.overzichtKeuringenOperationCompleted, userState)
        End Sub
        
        Private Sub OnoverzichtKeuringenOperationCompleted(ByVal arg As Object)
            If (Not (Me.overzichtKeuringenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers must check them before using
                ' the result.
                RaiseEvent overzichtKeuringenCompleted(Me, New overzichtKeuringenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method only to expose it on this type. Cancellation finds the pending
        ''' call by the userState given to its Async overload, and that operation's Completed event
        ''' then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An endpoint counts as local only when it is an absolute URI on host localhost, in any
        ''' letter case, with a port of 1024 or more. Example: localhost on port 8080 gives true;
        ''' localhost with no port over http uses 80 and gives false; the default https endpoint
        ''' uses 443 and gives false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or empty input counts as non-local and returns before the Uri constructor is
            ' reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates out of the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
