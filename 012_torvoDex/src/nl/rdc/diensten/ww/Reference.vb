' Provides a SOAP client for the single document/literal operation wijzigenWachtwoord, together
' with the XML-serializable classes for its request and response. A caller fills a WW_Vraag, which
' holds a WIJZIGENWACHTWOORD, which in turn holds an AlgemeneGegevens and a WACHTWOORDNIEUW
' string. The caller then calls wijzigenWachtwoord, which serializes the request, posts it to Url
' and casts the reply to WIJZIGENWACHTWOORDANTWOORD. The async path goes through InvokeAsync, a
' cached callback and the wijzigenWachtwoordCompleted event, whose args rethrow any failure when
' Result is read. Url and UseDefaultCredentials share the flag useDefaultCredentialsSetExplicitly,
' so default credentials can follow localhost URLs unless the caller has set them.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.ww

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wwdienstPortTypeSOAPHTTPBinding", [Namespace]:="urn:wwserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class ACCWWv1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Created on the first async call and reused after that, so every InvokeAsync call
        ''' receives the same delegate instance.
        ''' </summary>
        Private wijzigenWachtwoordOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the constructor has switched default credentials on by itself for a
        ''' localhost URL; any assignment through the UseDefaultCredentials property makes it true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The fixed URL is https on its default port, 443, which is below 1024, so
            ' IsLocalFileSystemWebService returns false and the Else branch marks credentials as
            ' explicitly set.
            Me.Url = "https://services.rdc.nl/ww/1.0"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base property so that leaving a localhost URL can undo credentials that were
        ''' enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. For example, a move from localhost on port 8080
                ' to a remote host, with no explicit credentials choice, resets
                ' UseDefaultCredentials to false. A choice the caller made explicitly is never
                ' overridden.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase rather than Me so the explicit flag stays false; going
                    ' through the shadowed setter would mark the choice as explicit.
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
                ' Any assignment, even one that leaves the value unchanged, stops later Url
                ' changes from touching the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised only from OnwijzigenWachtwoordOperationCompleted, and only when at least one
        ''' handler is attached.
        ''' </summary>
        Public Event wijzigenWachtwoordCompleted As wijzigenWachtwoordCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:wwserver#wijzigenWachtwoord", RequestElementName:="WijzigenWachtwoord", RequestNamespace:="urn:wwserver", ResponseElementName:="WijzigenWachtwoordResponse", ResponseNamespace:="urn:wwserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtension(Active:=true)>  _
        Public Function wijzigenWachtwoord(ByVal Vraag As WW_Vraag) As <System.Xml.Serialization.XmlElementAttribute("WIJZIGENWACHTWOORDANTWOORD")> WIJZIGENWACHTWOORDANTWOORD
            ' Invoke looks up this method's SOAP attribute by the name passed, so the string must
            ' match the method name. It serializes Vraag as the one wrapped parameter, and element
            ' 0 of the returned array is the deserialized response. A SOAP fault surfaces as an
            ' exception from Invoke, so no null check is made here.
            Dim results() As Object = Me.Invoke("wijzigenWachtwoord", New Object() {Vraag})
            Return CType(results(0),WIJZIGENWACHTWOORDANTWOORD)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot later be picked out for CancelAsync.
        ''' </summary>
        Public Overloads Sub wijzigenWachtwoordAsync(ByVal Vraag As WW_Vraag)
            Me.wijzigenWachtwoordAsync(Vraag, Nothing)
        End Sub

        Public Overloads Sub wijzigenWachtwoordAsync(ByVal Vraag As WW_Vraag, ByVal userState As Object)
            If (Me.wijzigenWachtwoordOperationCompleted Is Nothing) Then
                ' The delegate points at the private handler below, which converts the base args
                ' into typed event args.
                Me.wijzigenWachtwoordOperationCompleted = AddressOf Me.OnwijzigenWachtwoordOperationCompleted
            End If
            ' Returns at once. The base class later posts the callback through the synchronization
            ' context captured at this call, so handlers on a UI thread run on that thread.
            Me.InvokeAsync("wijzigenWachtwoord", New Object() {Vraag}, Me.wijzigenWachtwoordOperationCompleted, userState)
        End Sub

        Private Sub OnwijzigenWachtwoordOperationCompleted(ByVal arg As Object)
            ' wijzigenWachtwoordCompletedEvent is the hidden backing field VB creates for the
            ' event. Checking it avoids building event args when nobody is listening.
            If (Not (Me.wijzigenWachtwoordCompletedEvent) Is Nothing) Then
                ' The base class always hands an InvokeCompletedEventArgs to this callback, so the
                ' cast matches what InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wijzigenWachtwoordCompleted(Me, New wijzigenWachtwoordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' userState must be the same object passed to wijzigenWachtwoordAsync so the base class
        ''' can find the pending call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL counts as local for default credentials: the host must be
        ''' localhost in any letter case and the port must be 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing or an empty reference counts as not local, which keeps New Uri from
                ' being reached with no text.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw, and that exception
            ' passes through to the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Outermost request object; its single member becomes the WIJZIGENWACHTWOORD child element in
    ''' the urn:wwserver namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class WW_Vraag

        Private wIJZIGENWACHTWOORDField As WIJZIGENWACHTWOORD

        Public Property WIJZIGENWACHTWOORD() As WIJZIGENWACHTWOORD
            Get
                Return Me.wIJZIGENWACHTWOORDField
            End Get
            Set
                Me.wIJZIGENWACHTWOORDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request payload that pairs the AlgemeneGegevens block with the WACHTWOORDNIEUW string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class WIJZIGENWACHTWOORD

        Private aLGEMENEGEGEVENSField As AlgemeneGegevens

        Private wACHTWOORDNIEUWField As String

        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        Public Property WACHTWOORDNIEUW() As String
            Get
                Return Me.wACHTWOORDNIEUWField
            End Get
            Set
                Me.wACHTWOORDNIEUWField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four string fields sent as elements in declaration order; XmlSerializer leaves out any that
    ''' are Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AlgemeneGegevens

        Private rDCNUMMERField As String

        Private wACHTWOORD1Field As String

        Private wACHTWOORD2Field As String

        Private rEFERENTIEField As String

        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property

        Public Property WACHTWOORD1() As String
            Get
                Return Me.wACHTWOORD1Field
            End Get
            Set
                Me.wACHTWOORD1Field = value
            End Set
        End Property

        Public Property WACHTWOORD2() As String
            Get
                Return Me.wACHTWOORD2Field
            End Get
            Set
                Me.wACHTWOORD2Field = value
            End Set
        End Property

        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Both fields are strings, so MELDINGSNUMMER is taken as received, with no numeric parsing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class MeldingtextAntwoord

        Private mELDINGSNUMMERField As String

        Private mELDINGTEXTField As String

        Public Property MELDINGSNUMMER() As String
            Get
                Return Me.mELDINGSNUMMERField
            End Get
            Set
                Me.mELDINGSNUMMERField = value
            End Set
        End Property

        Public Property MELDINGTEXT() As String
            Get
                Return Me.mELDINGTEXTField
            End Get
            Set
                Me.mELDINGTEXTField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply counterpart of AlgemeneGegevens, carrying only RDCNUMMER and REFERENTIE.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AlgemeneGegevensAntwoord

        Private rDCNUMMERField As String

        Private rEFERENTIEField As String

        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property

        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the response, read from the element named by the return-value attribute on
    ''' wijzigenWachtwoord; any member the reply omits stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:wwserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class WIJZIGENWACHTWOORDANTWOORD

        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord

        Private mELDINGField As MeldingtextAntwoord

        ''' <summary>
        ''' Kept as raw text; callers who need a date value must parse it themselves.
        ''' </summary>
        Private eINDDATUMWACHTWOORDField As String

        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property

        Public Property EINDDATUMWACHTWOORD() As String
            Get
                Return Me.eINDDATUMWACHTWOORDField
            End Get
            Set
                Me.eINDDATUMWACHTWOORDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed completion args for the async call; they wrap the raw results array from
    ''' InvokeCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class wijzigenWachtwoordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the deserialized values; element 0 is the response whenever the call succeeded.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion handler, constructs these
        ''' args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As WIJZIGENWACHTWOORDANTWOORD
            Get
                ' Throws if the call failed or was cancelled, so results(0) is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WIJZIGENWACHTWOORDANTWOORD)
            End Get
        End Property
    End Class
End Namespace
