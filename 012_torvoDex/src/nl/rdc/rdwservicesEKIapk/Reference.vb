' Defines the XML-serializable message classes for an XML web service and the event-argument
' classes that deliver the results of asynchronous calls to it. The message classes are
' field-backed property bags. XmlSerializer maps each public property to a child element in one
' shared namespace, except Referentie, which is written as an attribute, and the
' TechnischeControlepunten array, which becomes a wrapper element with one item per Controlepunt.
' Each answer class shown repeats its request's members and adds RDWMelding, except that
' wijzigenPincodeAntw drops WachtwoordActueel. Each CompletedEventArgs class keeps the object
' array of a finished call and returns its first entry, cast to the matching answer type, once the
' base class has checked for an error or cancellation.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.rdwservicesEKIapk
    
    ''' <summary>
    ''' AnonymousType:=true maps the class to an anonymous schema type, so XmlSerializer reads and
    ''' writes it as the content of its enclosing element rather than as a named type, and qualifies
    ''' its members with the namespace given here. Serializable lets the private fields below take
    ''' part in runtime serialization, and DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenTechnischeControlepuntenAntw
        
        ''' <summary>
        ''' Each private field backs exactly one public property. XmlSerializer goes through the
        ''' properties, while runtime serialization uses these field names, so renaming a field
        ''' affects only the latter.
        ''' </summary>
        Private rDCNummerField As String
        
        Private kINummerField As String
        
        Private technischeControlepuntenField() As Controlepunt
        
        Private rDWMeldingField As String
        
        ''' <summary>
        ''' The element is declared with schema type nonNegativeInteger, but the property stays a
        ''' String. The code here therefore does no parsing or range check, and whatever text is
        ''' assigned is what gets serialized.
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
        
        ''' <summary>
        ''' A property without an XML attribute is serialized as a child element named after the
        ''' property. When its value is Nothing, the element is left out instead of being written
        ''' empty.
        ''' </summary>
        Public Property KINummer() As String
            Get
                Return Me.kINummerField
            End Get
            Set
                Me.kINummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The array is written as a TechnischeControlepunten wrapper element holding one child per
        ''' Controlepunt. IsNullable:=false means Nothing entries are not written as nil elements.
        ''' When reading, a missing wrapper leaves the property Nothing, so code that iterates it
        ''' has to allow for that.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property TechnischeControlepunten() As Controlepunt()
            Get
                ' The getter returns the stored array itself, so a caller that changes its
                ' elements changes what this object later serializes.
                Return Me.technischeControlepuntenField
            End Get
            Set
                Me.technischeControlepuntenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RDWMelding appears only on the answer classes in this file, never on the request
        ''' classes. It is a plain string with no structure imposed here.
        ''' </summary>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request message for wijzigenAdresKeurmeester. Its answer class carries these same five
    ''' members plus RDWMelding, so a change to a shared member's name or type belongs in both
    ''' classes to keep them consistent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenAdresKeurmeester
        
        Private rDCNummerField As String
        
        ''' <summary>
        ''' PasnummerKeurmeester and PincodeKeurmeester are ordinary string elements, so the pin
        ''' travels in the message body in the same form as any other text value.
        ''' </summary>
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        ''' <summary>
        ''' AdresKeurmeester is serialized as a nested complex element. A Nothing address leaves the
        ''' whole element out of the message.
        ''' </summary>
        Private adresKeurmeesterField As AdresKeurmeester
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
            End Set
        End Property
        
        Public Property AdresKeurmeester() As AdresKeurmeester
            Get
                Return Me.adresKeurmeesterField
            End Get
            Set
                Me.adresKeurmeesterField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Referentie is written as an XML attribute on this message's element, not as a child
        ''' element. It can therefore hold only simple text, and a Nothing value leaves the
        ''' attribute out.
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
    ''' Holds every member of wijzigenAdresKeurmeester plus RDWMelding. Each shared member keeps the
    ''' same element or attribute mapping as in the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenAdresKeurmeesterAntw
        
        Private rDCNummerField As String
        
        Private pasnummerKeurmeesterField As String
        
        Private pincodeKeurmeesterField As String
        
        Private adresKeurmeesterField As AdresKeurmeester
        
        ''' <summary>
        ''' RDWMelding sits among the element members, so its place relative to them can affect the
        ''' element order written. Referentie is an attribute, so where it is declared has no
        ''' bearing on element order.
        ''' </summary>
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property PasnummerKeurmeester() As String
            Get
                Return Me.pasnummerKeurmeesterField
            End Get
            Set
                Me.pasnummerKeurmeesterField = value
            End Set
        End Property
        
        Public Property PincodeKeurmeester() As String
            Get
                Return Me.pincodeKeurmeesterField
            End Get
            Set
                Me.pincodeKeurmeesterField = value
            End Set
        End Property
        
        Public Property AdresKeurmeester() As AdresKeurmeester
            Get
                Return Me.adresKeurmeesterField
            End Get
            Set
                Me.adresKeurmeesterField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    ''' Request message for wijzigenPincode. It carries WachtwoordActueel and WachtwoordNieuw side
    ''' by side as plain strings, together with RDCNummer and KlantnummerRDW.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenPincode
        
        Private rDCNummerField As String
        
        Private klantnummerRDWField As String
        
        ''' <summary>
        ''' WachtwoordActueel exists only on this request. wijzigenPincodeAntw has no counterpart,
        ''' so no value for it is ever read back from a response.
        ''' </summary>
        Private wachtwoordActueelField As String
        
        Private wachtwoordNieuwField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property KlantnummerRDW() As String
            Get
                Return Me.klantnummerRDWField
            End Get
            Set
                Me.klantnummerRDWField = value
            End Set
        End Property
        
        Public Property WachtwoordActueel() As String
            Get
                Return Me.wachtwoordActueelField
            End Get
            Set
                Me.wachtwoordActueelField = value
            End Set
        End Property
        
        Public Property WachtwoordNieuw() As String
            Get
                Return Me.wachtwoordNieuwField
            End Get
            Set
                Me.wachtwoordNieuwField = value
            End Set
        End Property
        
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
    ''' Answer for wijzigenPincode. It keeps RDCNummer, KlantnummerRDW, WachtwoordNieuw and the
    ''' Referentie attribute, drops WachtwoordActueel, and adds RDWMelding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class wijzigenPincodeAntw
        
        Private rDCNummerField As String
        
        Private klantnummerRDWField As String
        
        ''' <summary>
        ''' WachtwoordNieuw is the only one of the request's two Wachtwoord members that also
        ''' appears in the answer.
        ''' </summary>
        Private wachtwoordNieuwField As String
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        Public Property KlantnummerRDW() As String
            Get
                Return Me.klantnummerRDWField
            End Get
            Set
                Me.klantnummerRDWField = value
            End Set
        End Property
        
        Public Property WachtwoordNieuw() As String
            Get
                Return Me.wachtwoordNieuwField
            End Get
            Set
                Me.wachtwoordNieuwField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    ''' Event data for a finished asynchronous bevestigenSteekproef call. It extends
    ''' AsyncCompletedEventArgs, so Error, Cancelled and UserState come from the base class, and
    ''' only the result array is added here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class bevestigenSteekproefCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw return values of the call. The array is kept by reference, not copied, and
        ''' only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The exception, cancelled flag
        ''' and user state go to the base constructor, which is what later lets
        ''' RaiseExceptionIfNecessary decide whether Result may be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As bevestigenSteekproefAntw
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Reading
                ' Result on a failed call therefore never returns an answer object.
                Me.RaiseExceptionIfNecessary
                ' CType is a checked cast. If results(0) is Nothing the property returns Nothing,
                ' and if it holds an object of another type an InvalidCastException is thrown.
                Return CType(Me.results(0),bevestigenSteekproefAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as bevestigenSteekproefCompletedEventArgs, typed to
    ''' opvoerenMeldingAfkeuringAPKAntw. A handler that wants to avoid the exception thrown by
    ''' Result should check Error and Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvoerenMeldingAfkeuringAPKCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvoerenMeldingAfkeuringAPKAntw
            Get
                Me.RaiseExceptionIfNecessary
                ' Only the first returned value is used. Any further entries in the array are
                ' ignored by this class.
                Return CType(Me.results(0),opvoerenMeldingAfkeuringAPKAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvoerenMeldingGoedkeuringAPK. It differs from the other event classes
    ''' only in the type Result is cast to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvoerenMeldingGoedkeuringAPKCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvoerenMeldingGoedkeuringAPKAntw
            Get
                ' The base-class check runs on every read of Result, so a failed call throws each
                ' time, not just on the first access.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvoerenMeldingGoedkeuringAPKAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenAPKrapport. Result returns an opvragenAPKrapportAntw taken from
    ''' index 0 of the stored array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenAPKrapportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenAPKrapportAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenAPKrapportAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenKeuringsinstantie. UserState comes back unchanged from the base
    ''' class, so handlers can use it to match this result to the call that started it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenKeuringsinstantieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenKeuringsinstantieAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenKeuringsinstantieAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenKeurmeester, built the same way. The cast to
    ''' opvragenKeurmeesterAntw happens only after the error and cancellation checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenKeurmeesterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenKeurmeesterAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenKeurmeesterAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenMeldingAfkeuring. Result is read-only, and the class offers no
    ''' way to replace the stored array after construction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenMeldingAfkeuringCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenMeldingAfkeuringAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenMeldingAfkeuringAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenMeldingGoedkeuring. Changing the answer type here also requires
    ''' the stored results to hold that type, or the cast in Result throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenMeldingGoedkeuringCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenMeldingGoedkeuringAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenMeldingGoedkeuringAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenTechnischeGegevensTbvKeuringsinstantie. Apart from its type
    ''' name, it follows the same store-then-cast pattern as the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenTechnischeGegevensTbvKeuringsinstantieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenTechnischeGegevensTbvKeuringsinstantieAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenTechnischeGegevensTbvKeuringsinstantieAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opvragenTechnischeControlepunten. Its Result is the
    ''' opvragenTechnischeControlepuntenAntw class defined at the top of this namespace, whose
    ''' TechnischeControlepunten array can still be Nothing after a successful call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opvragenTechnischeControlepuntenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As opvragenTechnischeControlepuntenAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenTechnischeControlepuntenAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for wijzigenAdresKeurmeester. Result yields the wijzigenAdresKeurmeesterAntw
    ''' defined above, which repeats the request members alongside RDWMelding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class wijzigenAdresKeurmeesterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wijzigenAdresKeurmeesterAntw
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wijzigenAdresKeurmeesterAntw)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for wijzigenPincode. Result yields wijzigenPincodeAntw, which has no
    ''' WachtwoordActueel member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class wijzigenPincodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As wijzigenPincodeAntw
            Get
                ' As in the other event classes, an error or cancellation is raised here before
                ' the cast, so a handler must catch the exception or check Error and Cancelled
                ' first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),wijzigenPincodeAntw)
            End Get
        End Property
    End Class
    
End Namespace
