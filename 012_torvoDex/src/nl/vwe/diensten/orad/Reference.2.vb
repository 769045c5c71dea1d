' Defines the data objects that XmlSerializer maps to and from the XML body of a SOAP web service,
' plus the event-argument types that return the result of each asynchronous call. Request objects
' such as cORAD_XMLInOpvragen nest smaller parts like cClient and cTransOpvraging. Response
' objects such as cORAD_XMLOutOpvragen carry the login result, an array of CNieuwsBericht items,
' vehicle data and transaction output. Each class is Partial and in the namespace given by its
' XmlTypeAttribute, so another file can add members without changing the wire format. The
' completed-event-args classes hold the untyped results array from a finished call and expose it
' as the typed response, re-raising any error first.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.orad
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cORAD_XMLOutOpvragen
        
        ''' <summary>
        ''' Each backing field is reached only through its public property, because XmlSerializer
        ''' reads and writes public read/write properties. A reference left as Nothing is left out
        ''' of the outgoing XML, and an element missing from incoming XML leaves the field Nothing,
        ''' so callers must check for Nothing before reading nested values.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Holds the array behind nieuwsberichten; when it is Nothing, no wrapper element is
        ''' written at all.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' The response reuses cVoertuigInput, the same type used for vehicle input, so any field
        ''' added there also appears in this response.
        ''' </summary>
        Private voertuigField As cVoertuigInput
        
        ''' <summary>
        ''' Holds the transaction part of the response; its layout is defined by cTransactieOutput.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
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
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cVoertuigInput
        
        ''' <summary>
        ''' All four vehicle fields are plain strings with no checks or trimming, so any value,
        ''' including an empty string, is sent as given. Unset fields stay Nothing and are left out
        ''' of the XML.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        ''' <summary>
        ''' Kept apart from meldcode and kenteken; the class does not check that the fields agree
        ''' with each other.
        ''' </summary>
        Private duplicaatcodeField As String
        
        Private chassisnummerField As String
        
        '''<remarks/>
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property duplicaatcode() As String
            Get
                Return Me.duplicaatcodeField
            End Get
            Set
                Me.duplicaatcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cTransOpvraging
        
        ''' <summary>
        ''' Both fields of this query part are free strings passed through unchanged; nothing here
        ''' requires either one to be set.
        ''' </summary>
        Private referentieidhenField As String
        
        Private kentekenField As String
        
        '''<remarks/>
        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set
                Me.referentieidhenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cORAD_XMLInOpvragen
        
        ''' <summary>
        ''' Request body for the Opvragen call: client identifies the caller and transactieopvraging
        ''' says what to look up. Both start as Nothing and must be set before sending if the
        ''' service needs them.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' Links to the cTransOpvraging defined above.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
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
        Public Property transactieopvraging() As cTransOpvraging
            Get
                Return Me.transactieopvragingField
            End Get
            Set
                Me.transactieopvragingField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cORAD_XMLOutVersturen
        
        ''' <summary>
        ''' Same members and element names as cORAD_XMLOutOpvragen, but a separate XML type. The two
        ''' are not linked, so a change to one must be copied to the other to keep them the same.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Follows the same array rules as the nieuwsberichten member of cORAD_XMLOutOpvragen:
        ''' items are named "nieuwsbericht", and Nothing entries are dropped on serialization.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigInput
        
        Private transactieField As cTransactieOutput
        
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
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cClientReferentie
        
        ''' <summary>
        ''' The single free-text value is sent exactly as set.
        ''' </summary>
        Private infoField As String
        
        '''<remarks/>
        Public Property info() As String
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cSessie
        
        ''' <summary>
        ''' Holds the session key string as received or set. The class neither checks nor changes
        ''' it.
        ''' </summary>
        Private sessionkeyField As String
        
        '''<remarks/>
        Public Property sessionkey() As String
            Get
                Return Me.sessionkeyField
            End Get
            Set
                Me.sessionkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orad/")>  _
    Partial Public Class cEindgebruiker
        
        ''' <summary>
        ''' The four end-user fields are independent strings; the class does not require any mix of
        ''' them, so which ones must be filled depends on the service.
        ''' </summary>
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        ''' <summary>
        ''' Like the other fields, this value is written to the XML as element text.
        ''' </summary>
        Private wachtwoordField As String
        
        Private easykeycodeField As String
        
        '''<remarks/>
        Public Property klantnummer() As String
            Get
                Return Me.klantnummerField
            End Get
            Set
                Me.klantnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inlognaam() As String
            Get
                Return Me.inlognaamField
            End Get
            Set
                Me.inlognaamField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set
                Me.wachtwoordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property easykeycode() As String
            Get
                Return Me.easykeycodeField
            End Get
            Set
                Me.easykeycodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VersturenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values the proxy collected from the finished call; Result reads only element
        ''' 0, the response object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build the args. The base class keeps the
        ''' exception, the cancelled flag and userState, which drive RaiseExceptionIfNecessary and
        ''' let callers match the event to the call they started.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cORAD_XMLOutVersturen
            Get
                ' Throws before any cast if the call failed or was cancelled. A
                ' TargetInvocationException wraps the stored error, and an
                ' InvalidOperationException signals cancellation. Callers should check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' The cast gives Nothing if element 0 is Nothing, and throws InvalidCastException
                ' if it holds another type.
                Return CType(Me.results(0),cORAD_XMLOutVersturen)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OpvragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as in VersturenCompletedEventArgs, but for the Opvragen call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the args the same way as VersturenCompletedEventArgs; only the Result type
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cORAD_XMLOutOpvragen
            Get
                ' Reading Result on a failed or cancelled Opvragen call throws here instead of
                ' returning a value.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the Opvragen response type; a Nothing entry comes back as
                ' Nothing.
                Return CType(Me.results(0),cORAD_XMLOutOpvragen)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VersturenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results of the VersturenV2 call, kept apart from the Versturen args so each
        ''' event has its own typed Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array as passed; Result indexes into it on each read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cORAD_XMLOutVersturenV2
            Get
                ' Same rule as the other args: an error or cancellation is raised before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to cORAD_XMLOutVersturenV2, a different type from the one
                ' returned by Versturen.
                Return CType(Me.results(0),cORAD_XMLOutVersturenV2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OpvragenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results of the OpvragenV2 call, and follows the same layout as the other three
        ''' args classes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The base constructor has already stored the status values, so only the results array
            ' is kept here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cORAD_XMLOutOpvragenV2
            Get
                ' Reading Result after a failed or cancelled OpvragenV2 call throws rather than
                ' returning a partial response.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to cORAD_XMLOutOpvragenV2; a value of any other type causes an
                ' InvalidCastException.
                Return CType(Me.results(0),cORAD_XMLOutOpvragenV2)
            End Get
        End Property
    End Class
End Namespace
