' Defines the XML shapes of several messages of the RDC SOAP service and the event-argument
' classes that carry asynchronous call results back to callers. XmlSerializer maps each message
' class to its element: properties become child elements in declaration order, and those marked
' XmlAttribute become attributes of the enclosing element. The CompletedEventArgs classes all
' follow one pattern. They keep the raw results array from the proxy and expose only its first
' entry, typed, through Result. Result reads the array only after the base class has checked for
' an error or a cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.xml.Serialization

Namespace nl.rdc.servicesOrx
    
    ''' <summary>
    ''' Response message for opvragenBedrijfsvoorraadbewijs. AnonymousType:=True makes the
    ''' serializer treat it as the inline type of its element rather than as a separately named
    ''' schema type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenBedrijfsvoorraadbewijsAntw

        ''' <summary>
        ''' This is a String, not a numeric type, because it maps to the schema type
        ''' nonNegativeInteger, which has no upper bound. The text is written exactly as set, so
        ''' only digits keep the message valid against the schema.
        ''' </summary>
        Private rDCNummerField As String

        ''' <summary>
        ''' Same nonNegativeInteger-as-String mapping as rDCNummerField.
        ''' </summary>
        Private rDWBedrijfsnummerField As String

        Private kentekenField As String

        Private transactiecodeMeldingField As String

        ''' <summary>
        ''' DataType "date" means only the calendar part is written and read. Any time part set on
        ''' this Date is dropped on the wire. When the element is missing, the field keeps the
        ''' default DateTime value because Date is a value type.
        ''' </summary>
        Private registratiedatumMeldingField As Date

        ''' <summary>
        ''' DataType "time" carries only the time of day, so the date part of this field has no
        ''' meaning. To rebuild the full registration moment, combine RegistratiedatumMelding.Date
        ''' with RegistratietijdMelding.TimeOfDay. For example, a date field holding the 3rd of a
        ''' month and a time field holding 14:30 give 14:30 on that 3rd.
        ''' </summary>
        Private registratietijdMeldingField As Date

        Private bedrijfsnaamField As String

        Private vestigingsplaatsBedrijfField As String

        Private toelichtingBedrijfsvoorraadbewijsField As String

        ''' <summary>
        ''' Held as plain text with no binary DataType, so the serializer does no decoding. Turning
        ''' this content into a PDF file is left to the caller.
        ''' </summary>
        Private bedrijfsvoorraadbewijsPdfField As String

        Private rDWMeldingField As String

        ''' <summary>
        ''' Backs Referentie, which is written as an attribute on the response element itself, not
        ''' as a child element. The request types below carry the same attribute.
        ''' </summary>
        Private referentieField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property TransactiecodeMelding() As String
            Get
                Return Me.transactiecodeMeldingField
            End Get
            Set
                Me.transactiecodeMeldingField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property RegistratiedatumMelding() As Date
            Get
                Return Me.registratiedatumMeldingField
            End Get
            Set
                Me.registratiedatumMeldingField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property RegistratietijdMelding() As Date
            Get
                Return Me.registratietijdMeldingField
            End Get
            Set
                Me.registratietijdMeldingField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Bedrijfsnaam() As String
            Get
                Return Me.bedrijfsnaamField
            End Get
            Set
                Me.bedrijfsnaamField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property VestigingsplaatsBedrijf() As String
            Get
                Return Me.vestigingsplaatsBedrijfField
            End Get
            Set
                Me.vestigingsplaatsBedrijfField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ToelichtingBedrijfsvoorraadbewijs() As String
            Get
                Return Me.toelichtingBedrijfsvoorraadbewijsField
            End Get
            Set
                Me.toelichtingBedrijfsvoorraadbewijsField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property BedrijfsvoorraadbewijsPdf() As String
            Get
                Return Me.bedrijfsvoorraadbewijsPdfField
            End Get
            Set
                Me.bedrijfsvoorraadbewijsPdfField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenWokstatus

        ''' <summary>
        ''' Request for opvragenWokstatus: one Kenteken child element plus the Referentie attribute.
        ''' </summary>
        Private kentekenField As String

        Private referentieField As String

        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenWokstatusAntw

        Private kentekenField As String

        ''' <summary>
        ''' Its XML shape is defined entirely by the Wokstatus type. If the response has no such
        ''' element, this stays Nothing.
        ''' </summary>
        Private wokstatusField As Wokstatus

        Private referentieField As String

        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Wokstatus() As Wokstatus
            Get
                Return Me.wokstatusField
            End Get
            Set
                Me.wokstatusField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class aanvragenAutodemontageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values produced by the proxy's asynchronous invoke. Index 0 holds the
        ''' deserialized response. On failure or cancellation it may not hold a usable value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code inside this assembly can build these arguments. Error, Cancelled
        ''' and UserState are stored by the base constructor, and this class adds only the results
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As aanvragenAutodemontageAntw
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, or a TargetInvocationException wrapping Error when it failed. Only a
                ' successful call reaches the array read on the next line.
                Me.RaiseExceptionIfNecessary
                ' The cast throws InvalidCastException if the entry has another type, and passes
                ' Nothing through unchanged.
                Return CType(Me.results(0),aanvragenAutodemontageAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class aanvragenExportKentekenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same single-entry results array as the other CompletedEventArgs classes.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Handlers read the state passed in here. Cancelled and UserState come back unchanged
        ''' through the base-class properties.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As aanvragenExportKentekenAntw
            Get
                ' Reading Result on a failed call rethrows instead of returning Nothing. Check
                ' Error or Cancelled first to branch without a try block.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),aanvragenExportKentekenAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class aanvragenExportVerklaringCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The array is stored by reference, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As aanvragenExportVerklaringAntw
            Get
                ' The error and cancellation check must stay before the array access, because a
                ' failed call may have no result at index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),aanvragenExportVerklaringAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opnemenInBedrijfsvoorraadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As opnemenInBedrijfsvoorraadAntw
            Get
                ' Result is read-only. Each read repeats the error check and the cast rather than
                ' caching the value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opnemenInBedrijfsvoorraadAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opvragenVrijwaringsbewijsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As opvragenVrijwaringsbewijsAntw
            Get
                ' On success this yields the opvragenVrijwaringsbewijsAntw response. Otherwise the
                ' base class throws as described above.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenVrijwaringsbewijsAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opvragenBedrijfsvoorraadbewijsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As opvragenBedrijfsvoorraadbewijsAntw
            Get
                ' Returns the opvragenBedrijfsvoorraadbewijsAntw response defined at the top of
                ' this file.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenBedrijfsvoorraadbewijsAntw)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class opvragenWokstatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As opvragenWokstatusAntw
            Get
                ' Gives the opvragenWokstatusAntw response, whose Wokstatus element may still be
                ' Nothing when the service omits it.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),opvragenWokstatusAntw)
            End Get
        End Property
    End Class
End Namespace
