' Holds request and credential classes that are serialized into the nap XML namespace, plus four
' argument classes that carry the outcome of asynchronous calls back to event handlers. The data
' classes are plain property bags: each public property reads and writes one private field, and
' the XmlSerializer maps each property to a child element of the same name. The argument classes
' all work the same way. The client stores the raw SOAP results array, and Result re-throws any
' stored error before casting the first entry to the expected response type.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.nap

    ''' <summary>
    ''' Request payload wrapping a single wachtwoord string. The XmlTypeAttribute places the type in
    ''' the nap namespace, so the serializer reads and writes it with that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class NAPOpvoerenKMstandIn

        Private wachtwoordField As String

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
    ''' Vehicle input holding a kenteken string and an Integer kilometerstand. Because
    ''' kilometerstand is a value type it is always written. When the element is absent on read the
    ''' property stays 0, so a zero reading cannot be told apart from a missing one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class VoertuigIn

        Private kentekenField As String

        Private kilometerstandField As Integer

        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property

        Public Property kilometerstand() As Integer
            Get
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Single-string reference carried alongside a request. A Nothing info value is left out of the
    ''' XML rather than sent as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cClientReferentie

        Private infoField As String

        Public Property info() As String
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one sessionkey string. The type is marked Serializable as well as XML-typed, so it can
    ''' also be used with binary serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cSessie

        Private sessionkeyField As String

        Public Property sessionkey() As String
            Get
                Return Me.sessionkeyField
            End Get
            Set
                Me.sessionkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four string credentials for an end user. Each property is independent, and nothing here
    ''' checks that any of them is filled before the object is serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/nap/")>  _
    Public Class cEindgebruiker

        Private klantnummerField As String

        Private inlognaamField As String

        Private wachtwoordField As String

        Private easykeycodeField As String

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

        Public Property easykeycode() As String
            Get
                Return Me.easykeycodeField
            End Get
            Set
                Me.easykeycodeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Arguments raised when an OpvoerenKMstand call finishes. The base class holds Error,
    ''' Cancelled and UserState; this class adds only the raw results array returned by the SOAP
    ''' layer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvoerenKMstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build it. The array is kept by reference, not
        ''' copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws when the call failed, wrapping Error in a
        ''' TargetInvocationException, and throws InvalidOperationException when the call was
        ''' cancelled. Result is therefore only readable after a successful call. On success the
        ''' response object sits at index 0, because the service returns a single value.
        ''' </summary>
        Public ReadOnly Property Result() As OpvoerenKMStandOut
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpvoerenKMStandOut)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as OpvoerenKMstandCompletedEventArgs but typed for AanvragenPas. Result re-throws
    ''' a stored error or cancellation, then casts results(0) to AanvragenPasOut.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AanvragenPasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AanvragenPasOut
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AanvragenPasOut)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the OpvragenOpvoerenKMstand call. Its Result uses the same
    ''' OpvoerenKMStandOut type as the submit call, so both outcomes can be handled by the same
    ''' code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenOpvoerenKMstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As OpvoerenKMStandOut
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpvoerenKMStandOut)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for OpvragenAanvragenPas, returning AanvragenPasOut like
    ''' AanvragenPasCompletedEventArgs. Reading Result on a failed or cancelled call throws instead
    ''' of returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenAanvragenPasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AanvragenPasOut
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AanvragenPasOut)
            End Get
        End Property
    End Class
End Namespace
