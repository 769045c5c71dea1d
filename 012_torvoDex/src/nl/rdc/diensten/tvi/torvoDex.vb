' Provides a SOAP client for one operation, TechnischeVoertuigInformatie, on the urn:tviserver
' binding, together with the XML classes for its request and answer and the argument object for
' its asynchronous completion. A caller builds an RV_Aanvraag wrapping a
' TECHNISCHEVOERTUIGINFORMATIE record, which holds an AlgemeneGegevens block, and passes it to
' ACCTVIv1. The call either blocks in the synchronous method or runs in the background, and
' completion raises TechnischeVoertuigInformatieCompleted. The client records whether
' UseDefaultCredentials was set by the caller, so that moving Url away from a localhost address on
' a high port turns default credentials off only when the client turned them on itself. The answer
' arrives as a TECHNISCHEVOERTUIGINFORMATIEANTWOORD whose vehicle fields are all plain strings.
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.tvi
    
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="tvidienstenBinding", [Namespace]:="urn:tviserver")>  _
    Public Class ACCTVIv1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate, created on the first asynchronous call and reused by every later
        ''' one; the base class calls it when a background call finishes.
        ''' </summary>
        Private TechnischeVoertuigInformatieOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when UseDefaultCredentials should be left alone by the Url setter: either the
        ''' caller assigned it, or the constructor found a non-local address and never switched it
        ''' on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so base defaults are in place before Url and
            ' credentials are adjusted below.
            MyBase.New
            ' Default endpoint, set through the shadowing Url property. At this point the base Url
            ' is still unset, so the setter's local-to-remote check cannot fire.
            Me.Url = "https://services.rdc.nl/tvi/1.0"
            ' The https default address resolves to port 443 with a non-localhost host, so
            ' IsLocalFileSystemWebService returns False and only the Else branch runs for it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowing UseDefaultCredentials, which sets the flag to true;
                ' the next line resets it to false so this assignment counts as the client's own
                ' choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also undo default credentials the
        ''' constructor switched on for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the old address is local, the caller never set
                ' UseDefaultCredentials, and the new address is not local. For example, moving
                ' from localhost on port 8080 to a remote host on 443 passes, while moving from
                ' one localhost port to another does not.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Assigns the base property directly, bypassing the shadowing setter, so the
                    ' flag stays false and the choice is still treated as the client's own.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored in every case; only the credential reset depends on
                ' the condition above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only so the setter can record that the value was chosen
        ''' explicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after every assignment, even when the value does not change. From then on
                ' the Url setter never touches the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event TechnischeVoertuigInformatieCompleted As TechnischeVoertuigInformatieCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:tviserver#TechnischeVoertuigInformatie", RequestNamespace:="urn:tviserver", ResponseNamespace:="urn:tviserver", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         ActivateExtensionAttribute(Active:=true)>  _
        Public Function TechnischeVoertuigInformatie(ByVal Vraag As RV_Aanvraag) As <System.Xml.Serialization.XmlElementAttribute("TECHNISCHEVOERTUIGINFORMATIEANTWOORD")> TECHNISCHEVOERTUIGINFORMATIEANTWOORD
            ' Blocks until the service answers. The request is serialized as a wrapped literal
            ' SOAP body, and a SOAP fault from the service surfaces as an exception instead of a
            ' result.
            Dim results() As Object = Me.Invoke("TechnischeVoertuigInformatie", New Object() {Vraag})
            ' The first array element is the deserialized answer, cast to
            ' TECHNISCHEVOERTUIGINFORMATIEANTWOORD.
            Return CType(results(0),TECHNISCHEVOERTUIGINFORMATIEANTWOORD)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TechnischeVoertuigInformatieAsync(ByVal Vraag As RV_Aanvraag)
            ' Passes Nothing as userState, so the completion handler sees UserState = Nothing for
            ' calls started this way.
            Me.TechnischeVoertuigInformatieAsync(Vraag, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TechnischeVoertuigInformatieAsync(ByVal Vraag As RV_Aanvraag, ByVal userState As Object)
            ' Creates the delegate only once, so repeated asynchronous calls share one callback
            ' instead of allocating a new one each time.
            If (Me.TechnischeVoertuigInformatieOperationCompleted Is Nothing) Then
                Me.TechnischeVoertuigInformatieOperationCompleted = AddressOf Me.OnTechnischeVoertuigInformatieOperationCompleted
            End If
            ' Returns at once. userState travels with the call and comes back on the completion
            ' arguments, and the same value identifies the call to CancelAsync.
            Me.InvokeAsync("TechnischeVoertuigInformatie", New Object() {Vraag}, Me.TechnischeVoertuigInformatieOperationCompleted, userState)
        End Sub
        
        Private Sub OnTechnischeVoertuigInformatieOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the event. With no handler attached, the result,
            ' including any error, is dropped without notice.
            If (Not (Me.TechnischeVoertuigInformatieCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs to this callback, which is
                ' why the cast is unconditional.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages results, error, cancellation and state into the typed argument
                ' object, whose Result property rethrows the error when read.
                RaiseEvent TechnischeVoertuigInformatieCompleted(Me, New TechnischeVoertuigInformatieCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending asynchronous call started with
            ' this userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost, compared ignoring case, and
        ''' its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before the Uri constructor runs; `Is` here compares
            ' references, so only the String.Empty instance itself takes this branch.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, localhost on port 8080 gives True, while localhost on port 80, or a
            ' plain http address with its default port 80, gives False because 80 is below 1024.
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
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class RV_Aanvraag
        
        ''' <summary>
        ''' Sole member of RV_Aanvraag, so the request body wraps one TECHNISCHEVOERTUIGINFORMATIE
        ''' element. A Nothing value sends the wrapper with no record inside.
        ''' </summary>
        Private tECHNISCHEVOERTUIGINFORMATIEField As TECHNISCHEVOERTUIGINFORMATIE
        
        '''<remarks/>
        Public Property TECHNISCHEVOERTUIGINFORMATIE() As TECHNISCHEVOERTUIGINFORMATIE
            Get
                Return Me.tECHNISCHEVOERTUIGINFORMATIEField
            End Get
            Set
                Me.tECHNISCHEVOERTUIGINFORMATIEField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class TECHNISCHEVOERTUIGINFORMATIE
        
        ''' <summary>
        ''' Credential and reference block sent with the request; if it is left Nothing, no
        ''' ALGEMENEGEGEVENS element is written.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' KENTEKEN and MELDCODE are plain strings, so this class checks no format on them and
        ''' serializes them exactly as set.
        ''' </summary>
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class AlgemeneGegevens
        
        ''' <summary>
        ''' RDCNUMMER and the two password fields are held as ordinary strings and written as
        ''' element text in the SOAP request body.
        ''' </summary>
        Private rDCNUMMERField As String
        
        ''' <summary>
        ''' WACHTWOORD1 and WACHTWOORD2 are independent properties, so setting one does not set or
        ''' check the other.
        ''' </summary>
        Private wACHTWOORD1Field As String
        
        Private wACHTWOORD2Field As String
        
        ''' <summary>
        ''' REFERENTIE has the same name as the property on AlgemeneGegevensAntwoord, so callers can
        ''' compare the value they sent with the one returned.
        ''' </summary>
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
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class MeldingtextAntwoord
        
        ''' <summary>
        ''' This MeldingtextAntwoord has only MELDINGTEXT. The class of the same name in
        ''' nl.rdc.diensten.orx also has MELDINGSNUMMER and is a separate type bound to
        ''' urn:orxserver.
        ''' </summary>
        Private mELDINGTEXTField As String
        
        '''<remarks/>
        Public Property MELDINGTEXT() As String
            Get
                Return Me.mELDINGTEXTField
            End Get
            Set
                Me.mELDINGTEXTField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Answer header with RDCNUMMER and REFERENTIE only; unlike AlgemeneGegevens it carries no
        ''' password fields.
        ''' </summary>
        Private rDCNUMMERField As String
        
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
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:tviserver")>  _
    Public Class TECHNISCHEVOERTUIGINFORMATIEANTWOORD
        
        ''' <summary>
        ''' Header of the answer; it is left Nothing when the response lacks ALGEMENEGEGEVENS, so
        ''' test it before reading RDCNUMMER or REFERENTIE.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Message block of the answer; it is Nothing when the response carries no MELDING element.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
        ''' <summary>
        ''' MERKTYPE, MERK, MODEL and UITVOERING are independent strings, and this class keeps no
        ''' relation between them.
        ''' </summary>
        Private mERKTYPEField As String
        
        Private mERKField As String
        
        Private mODELField As String
        
        Private uITVOERINGField As String
        
        Private bRANDSTOFField As String
        
        Private sCHAKELINGField As String
        
        Private bODYSTYLEField As String
        
        Private oPBOUWCODEField As String
        
        ''' <summary>
        ''' CILINDERINHOUD and the other measures below are strings, not numbers, so arithmetic or
        ''' range checks require parsing by the caller first.
        ''' </summary>
        Private cILINDERINHOUDField As String
        
        ''' <summary>
        ''' MODELJAAR and BOUWJAAR are separate strings, and this class does not compare them.
        ''' </summary>
        Private mODELJAARField As String
        
        Private bOUWJAARField As String
        
        ''' <summary>
        ''' The minimum and maximum of LEDIGGEWICHT are stored as given; nothing here ensures that
        ''' LEDIGGEWICHTMINIMAAL is not above LEDIGGEWICHTMAXIMAAL.
        ''' </summary>
        Private lEDIGGEWICHTMINIMAALField As String
        
        Private lEDIGGEWICHTMAXIMAALField As String
        
        Private aANTALWIELENField As String
        
        ''' <summary>
        ''' AANTALWIELENDOORASSENAANGEDREVEN is not checked against AANTALWIELEN; both are stored
        ''' exactly as received.
        ''' </summary>
        Private aANTALWIELENDOORASSENAANGEDREVENField As String
        
        Private vERMOGENField As String
        
        Private mOTORCODEField As String
        
        ''' <summary>
        ''' Returns CHASSISNUMMER as received; the class does not compare it with the KENTEKEN of
        ''' the request.
        ''' </summary>
        Private cHASSISNUMMERField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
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
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MERKTYPE() As String
            Get
                Return Me.mERKTYPEField
            End Get
            Set
                Me.mERKTYPEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MERK() As String
            Get
                Return Me.mERKField
            End Get
            Set
                Me.mERKField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MODEL() As String
            Get
                Return Me.mODELField
            End Get
            Set
                Me.mODELField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UITVOERING() As String
            Get
                Return Me.uITVOERINGField
            End Get
            Set
                Me.uITVOERINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BRANDSTOF() As String
            Get
                Return Me.bRANDSTOFField
            End Get
            Set
                Me.bRANDSTOFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SCHAKELING() As String
            Get
                Return Me.sCHAKELINGField
            End Get
            Set
                Me.sCHAKELINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BODYSTYLE() As String
            Get
                Return Me.bODYSTYLEField
            End Get
            Set
                Me.bODYSTYLEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OPBOUWCODE() As String
            Get
                Return Me.oPBOUWCODEField
            End Get
            Set
                Me.oPBOUWCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CILINDERINHOUD() As String
            Get
                Return Me.cILINDERINHOUDField
            End Get
            Set
                Me.cILINDERINHOUDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MODELJAAR() As String
            Get
                Return Me.mODELJAARField
            End Get
            Set
                Me.mODELJAARField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BOUWJAAR() As String
            Get
                Return Me.bOUWJAARField
            End Get
            Set
                Me.bOUWJAARField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LEDIGGEWICHTMINIMAAL() As String
            Get
                Return Me.lEDIGGEWICHTMINIMAALField
            End Get
            Set
                Me.lEDIGGEWICHTMINIMAALField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LEDIGGEWICHTMAXIMAAL() As String
            Get
                Return Me.lEDIGGEWICHTMAXIMAALField
            End Get
            Set
                Me.lEDIGGEWICHTMAXIMAALField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AANTALWIELEN() As String
            Get
                Return Me.aANTALWIELENField
            End Get
            Set
                Me.aANTALWIELENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AANTALWIELENDOORASSENAANGEDREVEN() As String
            Get
                Return Me.aANTALWIELENDOORASSENAANGEDREVENField
            End Get
            Set
                Me.aANTALWIELENDOORASSENAANGEDREVENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VERMOGEN() As String
            Get
                Return Me.vERMOGENField
            End Get
            Set
                Me.vERMOGENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MOTORCODE() As String
            Get
                Return Me.mOTORCODEField
            End Get
            Set
                Me.mOTORCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CHASSISNUMMER() As String
            Get
                Return Me.cHASSISNUMMERField
            End Get
            Set
                Me.cHASSISNUMMERField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TechnischeVoertuigInformatieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array from the asynchronous call, handed in by
        ''' OnTechnischeVoertuigInformatieOperationCompleted.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so instances come only from this assembly, such as the client's
        ''' completion callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TECHNISCHEVOERTUIGINFORMATIEANTWOORD
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled, before any result is returned.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the deserialized answer; an answer of another type raises
                ' InvalidCastException here.
                Return CType(Me.results(0),TECHNISCHEVOERTUIGINFORMATIEANTWOORD)
            End Get
        End Property
    End Class
   
End Namespace
