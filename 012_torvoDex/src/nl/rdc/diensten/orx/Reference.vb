' Calls three SOAP operations on one endpoint and defines request and reply classes it serializes.
' ACCORXv1 offers each operation as a blocking function and as an Async pair that raises its own
' Completed event. All three share the constructor's credential logic, the shadowed Url and
' UseDefaultCredentials properties and IsLocalFileSystemWebService. Calls use wrapped document
' style: the parameter Vraag becomes a child of an element named for the operation, and
' XmlElementAttribute on each return fixes the reply element name. bedrijfsVoorraadVraag wraps
' ONLINEREGISTRATIEbedrijfsVoorraad, and the autosInDemontage reply reuses AlgemeneGegevens from
' the request side.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.orx
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="orxdienstenPortTypeSOAPHTTPBinding", [Namespace]:="urn:orxserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Partial Public Class ACCORXv1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has its own cached delegate, created on its first async call. They do not
        ''' depend on each other, so calls to different operations can be outstanding at the same
        ''' time.
        ''' </summary>
        Private bedrijfsVoorraadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private exportmeldingenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private autosindemontageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared by Url and UseDefaultCredentials. It is False only after the constructor picked
        ''' up default credentials for a localhost endpoint and no caller has assigned them since.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment passes through the shadowed setter while the base URL is still
            ' unset. The endpoint is not localhost, so the Else branch runs and the flag ends
            ' True.
            Me.Url = "https://rdwservices.rdc.nl/orx/2.1"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment also sets the flag to True, which the next line undoes. The two
                ' lines must stay in this order, or local credentials would look explicit.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadowed, not overridden: only assignments made through an ACCORXv1 reference run the
        ''' check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three conditions. Example: starting on localhost port 8443
                ' with credentials, then moving to a remote host, clears them. If a caller had
                ' assigned UseDefaultCredentials first, the flag is True and nothing is cleared.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Bypasses the shadowed setter so the flag stays False. A later move back to
                    ' localhost does not switch credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, even False, stops the Url setter from changing credentials.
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
        
        '''<remarks/>
        Public Event bedrijfsVoorraadCompleted As bedrijfsVoorraadCompletedEventHandler
        
        '''<remarks/>
        Public Event exportmeldingenCompleted As exportmeldingenCompletedEventHandler
        
        '''<remarks/>
        Public Event autosindemontageCompleted As autosindemontageCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:orxserver#bedrijfsVoorraad", RequestElementName:="bedrijfsVoorraad", RequestNamespace:="urn:orxserver", ResponseElementName:="bedrijfsVoorraadResponse", ResponseNamespace:="urn:orxserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function bedrijfsVoorraad(ByVal Vraag As bedrijfsVoorraadVraag) As <System.Xml.Serialization.XmlElementAttribute("ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD")> ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD
            ' RequestElementName sets the wrapper element to bedrijfsVoorraad, and Vraag becomes
            ' its child. The reply is read from a bedrijfsVoorraadResponse wrapper that holds
            ' ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD. Faults come out as exceptions.
            Dim results() As Object = Me.Invoke("bedrijfsVoorraad", New Object() {Vraag})
            ' Item 0 is Nothing when the reply wrapper lacks that element.
            Return CType(results(0),ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bedrijfsVoorraadAsync(ByVal Vraag As bedrijfsVoorraadVraag)
            ' Passes Nothing as userState, so the event reports Nothing in UserState.
            Me.bedrijfsVoorraadAsync(Vraag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bedrijfsVoorraadAsync(ByVal Vraag As bedrijfsVoorraadVraag, ByVal userState As Object)
            ' Created once per instance, the first time this operation is called asynchronously.
            If (Me.bedrijfsVoorraadOperationCompleted Is Nothing) Then
                Me.bedrijfsVoorraadOperationCompleted = AddressOf Me.OnbedrijfsVoorraadOperationCompleted
            End If
            ' The name string must match the method name exactly, because the SOAP settings for
            ' the method are looked up by it.
            Me.InvokeAsync("bedrijfsVoorraad", New Object() {Vraag}, Me.bedrijfsVoorraadOperationCompleted, userState)
        End Sub
        
        Private Sub OnbedrijfsVoorraadOperationCompleted(ByVal arg As Object)
            ' bedrijfsVoorraadCompletedEvent is the hidden field for the event. With no handler
            ' attached, the finished call, including any error, is dropped.
            If (Not (Me.bedrijfsVoorraadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments rethrow a stored error when their Result is read.
                RaiseEvent bedrijfsVoorraadCompleted(Me, New bedrijfsVoorraadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:orxserver#exportMeldingen", RequestNamespace:="urn:orxserver", ResponseNamespace:="urn:orxserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function exportMeldingen(ByVal Vraag As ExportMeldingenVraag) As <System.Xml.Serialization.XmlElementAttribute("ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD")> ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD
            ' No RequestElementName is given, so the wrapper takes the method name
            ' exportMeldingen, and the response wrapper defaults to exportMeldingenResponse.
            Dim results() As Object = Me.Invoke("exportMeldingen", New Object() {Vraag})
            Return CType(results(0),ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD)
        End Function
        
        '''<remarks/>
        Public Overloads Sub exportMeldingenAsync(ByVal Vraag As ExportMeldingenVraag)
            ' Passes Nothing as userState, the same as the other single-argument overloads.
            Me.exportMeldingenAsync(Vraag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub exportMeldingenAsync(ByVal Vraag As ExportMeldingenVraag, ByVal userState As Object)
            If (Me.exportmeldingenOperationCompleted Is Nothing) Then
                ' The field and event names use a lower-case m, but only the string passed to
                ' InvokeAsync must match the method name, exportMeldingen.
                Me.exportmeldingenOperationCompleted = AddressOf Me.OnexportmeldingenOperationCompleted
            End If
            ' Returns at once, and completion is posted to OnexportmeldingenOperationCompleted.
            Me.InvokeAsync("exportMeldingen", New Object() {Vraag}, Me.exportmeldingenOperationCompleted, userState)
        End Sub
        
        Private Sub OnexportmeldingenOperationCompleted(ByVal arg As Object)
            ' The event's hidden field is Nothing when no handler is attached, and then the result
            ' is discarded.
            If (Not (Me.exportmeldingenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The finished call is wrapped as exportmeldingenCompletedEventArgs, which
                ' rethrows a stored error when its Result is read.
                RaiseEvent exportmeldingenCompleted(Me, New exportmeldingenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:orxserver#autosInDemontage", RequestNamespace:="urn:orxserver", ResponseNamespace:="urn:orxserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=True)>  _
        Public Function autosInDemontage(ByVal Vraag As AiD_Vraag) As <System.Xml.Serialization.XmlElementAttribute("ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD")> ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD
            ' Default wrapper names apply here: the request element is autosInDemontage, and the
            ' response wrapper autosInDemontageResponse holds
            ' ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD.
            Dim results() As Object = Me.Invoke("autosInDemontage", New Object() {Vraag})
            ' Gives Nothing when the wrapper lacks that element.
            Return CType(results(0),ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD)
        End Function
        
        '''<remarks/>
        Public Overloads Sub autosindemontageAsync(ByVal Vraag As AiD_Vraag)
            ' Passes Nothing as userState.
            Me.autosindemontageAsync(Vraag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub autosindemontageAsync(ByVal Vraag As AiD_Vraag, ByVal userState As Object)
            ' The delegate is created once and reused for every autosInDemontage async call on
            ' this instance.
            If (Me.autosindemontageOperationCompleted Is Nothing) Then
                Me.autosindemontageOperationCompleted = AddressOf Me.OnautosindemontageOperationCompleted
            End If
            ' The string matches the method's spelling, autosInDemontage, not the lower-case
            ' spelling of the Async member and field names.
            Me.InvokeAsync("autosInDemontage", New Object() {Vraag}, Me.autosindemontageOperationCompleted, userState)
        End Sub
        
        Private Sub OnautosindemontageOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to autosindemontageCompleted, the outcome is discarded.
            If (Not (Me.autosindemontageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent autosindemontageCompleted(Me, New autosindemontageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates straight to the base class, using the userState the async call was started
            ' with.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' The same test that the constructor and the Url setter depend on.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed string, which makes the Url
            ' assignment fail before the base URL changes.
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
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")>  _
    Partial Public Class bedrijfsVoorraadVraag
        
        ''' <summary>
        ''' Becomes a child element named ONLINEREGISTRATIEbedrijfsVoorraad inside Vraag. When it is
        ''' Nothing, the request carries an empty Vraag element.
        ''' </summary>
        Private oNLINEREGISTRATIEbedrijfsVoorraadField As ONLINEREGISTRATIEbedrijfsVoorraad
        
        '''<remarks/>
        Public Property ONLINEREGISTRATIEbedrijfsVoorraad() As ONLINEREGISTRATIEbedrijfsVoorraad
            Get
                Return Me.oNLINEREGISTRATIEbedrijfsVoorraadField
            End Get
            Set
                Me.oNLINEREGISTRATIEbedrijfsVoorraadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")>  _
    Partial Public Class ONLINEREGISTRATIEbedrijfsVoorraad
        
        ''' <summary>
        ''' The AlgemeneGegevens block sent with each request. The same class is read back in the
        ''' autosInDemontage reply.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        Private bEDRIJFSNUMMERField As String
        
        ''' <summary>
        ''' Every string here, AFGELEZENKILOMETERSTAND included, is sent as given, and this class
        ''' checks no content. A Nothing value leaves its element out.
        ''' </summary>
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
        Private dUPLICAATCODEField As String
        
        Private aFGELEZENKILOMETERSTANDField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BEDRIJFSNUMMER() As String
            Get
                Return Me.bEDRIJFSNUMMERField
            End Get
            Set
                Me.bEDRIJFSNUMMERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DUPLICAATCODE() As String
            Get
                Return Me.dUPLICAATCODEField
            End Get
            Set
                Me.dUPLICAATCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AFGELEZENKILOMETERSTAND() As String
            Get
                Return Me.aFGELEZENKILOMETERSTANDField
            End Get
            Set
                Me.aFGELEZENKILOMETERSTANDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AlgemeneGegevens
        
        ''' <summary>
        ''' Each of the four values is written as its own child element when it is not Nothing.
        ''' Serializable also lets instances be binary-serialized.
        ''' </summary>
        Private rDCNUMMERField As String
        
        Private wACHTWOORD1Field As String
        
        Private wACHTWOORD2Field As String
        
        Private rEFERENTIEField As String
        
        '''<remarks/>
        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WACHTWOORD1() As String
            Get
                Return Me.wACHTWOORD1Field
            End Get
            Set
                Me.wACHTWOORD1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WACHTWOORD2() As String
            Get
                Return Me.wACHTWOORD2Field
            End Get
            Set
                Me.wACHTWOORD2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD
        
        ''' <summary>
        ''' A reply block that reuses AlgemeneGegevens, so the header values in a reply are read
        ''' into the same class that callers fill in for requests.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' A nested element, left Nothing when the reply omits it.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        Private kENTEKENField As String
        
        Private tRANSACTIECODERDWField As String
        
        ''' <summary>
        ''' This field and the next stay strings. Unlike the Date fields in opvragenAPKrapportAntw,
        ''' they involve no parsing and no Specified flag, and an absent element simply leaves
        ''' Nothing.
        ''' </summary>
        Private dATUMREGISTRATIERDWField As String
        
        Private tIJDREGISTRATIEField As String
        
        ''' <summary>
        ''' Nothing when the reply has no such element.
        ''' </summary>
        Private kORTEMELDINGRDWField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DATUMREGISTRATIERDW() As String
            Get
                Return Me.dATUMREGISTRATIERDWField
            End Get
            Set
                Me.dATUMREGISTRATIERDWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TIJDREGISTRATIE() As String
            Get
                Return Me.tIJDREGISTRATIEField
            End Get
            Set
                Me.tIJDREGISTRATIEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KORTEMELDINGRDW() As String
            Get
                Return Me.kORTEMELDINGRDWField
            End Get
            Set
                Me.kORTEMELDINGRDWField = value
            End Set
        End Property
    End Class
    
End Namespace
