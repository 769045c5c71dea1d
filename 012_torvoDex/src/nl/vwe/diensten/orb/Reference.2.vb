' Defines the XML data types for a web service's request messages (the In classes), response
' messages (the Out classes) and their credential, session and vehicle parts, plus the argument
' objects that deliver the results of asynchronous calls. XmlSerializer turns each public
' read/write property into a child element of the same name, and every type shares one XML
' namespace through XmlTypeAttribute. Requests derive from the MustInherit cORB_XMLInBase and
' responses from cORB_XMLOutBase; each base lists its subclasses with XmlInclude so one serializer
' can read and write all of them. Each completed-event-args class holds an Object array and
' exposes its first element, cast to one response type or String, through Result. Result throws if
' the call failed or was cancelled, so Error and Cancelled must be checked before reading it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.orb
    
    ''' <summary>
    ''' Groups two credential objects. Both properties are reference types that start as Nothing,
    ''' and XmlSerializer leaves out a member that is Nothing, so a caller can fill only the
    ''' reseller or only the end-user part and the other element is simply not written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cAuthenticatie
        
        ''' <summary>
        ''' Backing field for reseller. The property only stores and returns the reference, so
        ''' changes made through the returned object are seen by every holder of this
        ''' cAuthenticatie.
        ''' </summary>
        Private resellerField As cReseller
        
        Private eindgebruikerField As cEindgebruiker
        
        Public Property reseller() As cReseller
            Get
                Return Me.resellerField
            End Get
            Set
                Me.resellerField = value
            End Set
        End Property
        
        Public Property eindgebruiker() As cEindgebruiker
            Get
                Return Me.eindgebruikerField
            End Get
            Set
                Me.eindgebruikerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Credential set of three strings. Each string left as Nothing is dropped from the XML, while
    ''' an empty string is written as an empty element, so the two reach the service differently.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cReseller
        
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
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
    End Class
    
    ''' <summary>
    ''' Holds the same three strings as cReseller plus easykeycode. The two types share no base
    ''' class, so code that fills both must copy each property on its own, and a change to one type
    ''' does not reach the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cEindgebruiker
        
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
        ''' <summary>
        ''' Fourth credential string, which cReseller does not have. It is serialized as its own
        ''' element and omitted when Nothing, like the other strings here.
        ''' </summary>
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
    ''' Wraps a single string in its own type, so that in XML it appears as an element with a
    ''' sessionkey child rather than as a bare text value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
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
    ''' Single-string wrapper with the same shape as cSessie. It serializes as an element with one
    ''' info child, which is left out when info is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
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
    ''' Login outcome made of a numeric code and a text. The code is a value type, so XmlSerializer
    ''' always writes it, and a receiver cannot tell a code that was never set from an explicit 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' Short limits the code to -32768 through 32767. A larger or non-numeric code in incoming
        ''' XML makes deserialization of the whole message fail rather than only this field.
        ''' </summary>
        Private codeField As Short
        
        Private meldingField As String
        
        Public Property code() As Short
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property melding() As String
            Get
                Return Me.meldingField
            End Get
            Set
                Me.meldingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Item type of the nieuwsberichten array in cORB_XMLOutBase. Its name starts with a capital C,
    ''' unlike the other types, and that exact name is the XML type name the serializer uses.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class CNieuwsBericht
        
        Private kopField As String
        
        Private berichtField As String
        
        Public Property kop() As String
            Get
                Return Me.kopField
            End Get
            Set
                Me.kopField = value
            End Set
        End Property
        
        Public Property bericht() As String
            Get
                Return Me.berichtField
            End Get
            Set
                Me.berichtField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Vehicle block sent in cORB_XMLInVersturenV2. Eight members are strings that are omitted when
    ''' Nothing. tellerstand and blokkerenbijwokstatus are value types and are always written,
    ''' defaulting to 0 and False when the caller does not set them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cVoertuigInputV2
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private duplicaatcodeField As String
        
        Private controleletterField As String
        
        ''' <summary>
        ''' Kept as a String although it sits next to the numeric tellerstand, so any text passes
        ''' through unchanged and the service, not this class, decides what is valid.
        ''' </summary>
        Private statuscodetellerstandField As String
        
        ''' <summary>
        ''' Integer, so an incoming value must parse as xs:int, from -2147483648 to 2147483647. A
        ''' value such as 123456 round-trips as is, and one that does not parse fails
        ''' deserialization.
        ''' </summary>
        Private tellerstandField As Integer
        
        Private afstandseenheidtellerstandField As String
        
        Private rdwverkopernummerField As String
        
        Private kenmerkvrijwaringField As String
        
        ''' <summary>
        ''' Boolean, serialized as true or false. Because it is always written, leaving it unset
        ''' sends false rather than omitting the element.
        ''' </summary>
        Private blokkerenbijwokstatusField As Boolean
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property duplicaatcode() As String
            Get
                Return Me.duplicaatcodeField
            End Get
            Set
                Me.duplicaatcodeField = value
            End Set
        End Property
        
        Public Property controleletter() As String
            Get
                Return Me.controleletterField
            End Get
            Set
                Me.controleletterField = value
            End Set
        End Property
        
        Public Property statuscodetellerstand() As String
            Get
                Return Me.statuscodetellerstandField
            End Get
            Set
                Me.statuscodetellerstandField = value
            End Set
        End Property
        
        Public Property tellerstand() As Integer
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property afstandseenheidtellerstand() As String
            Get
                Return Me.afstandseenheidtellerstandField
            End Get
            Set
                Me.afstandseenheidtellerstandField = value
            End Set
        End Property
        
        Public Property rdwverkopernummer() As String
            Get
                Return Me.rdwverkopernummerField
            End Get
            Set
                Me.rdwverkopernummerField = value
            End Set
        End Property
        
        Public Property kenmerkvrijwaring() As String
            Get
                Return Me.kenmerkvrijwaringField
            End Get
            Set
                Me.kenmerkvrijwaringField = value
            End Set
        End Property
        
        Public Property blokkerenbijwokstatus() As Boolean
            Get
                Return Me.blokkerenbijwokstatusField
            End Get
            Set
                Me.blokkerenbijwokstatusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transaction part of a response, read through cORB_XMLOutBase.transactie. Five members are
    ''' strings that are absent when Nothing. isteruggemeldrdw and datumtijdregistratierdw are value
    ''' types that always receive a value after deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cTransactieOutput
        
        Private statuscodeField As String
        
        Private kortemeldingField As String
        
        Private extrameldingField As String
        
        Private referentieidhenField As String
        
        ''' <summary>
        ''' Boolean, so when the element is missing from the XML the property reads False, the same
        ''' as an explicit false.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean
        
        ''' <summary>
        ''' Date is serialized as xs:dateTime. If the response lacks the element, the property keeps
        ''' Date.MinValue, which callers must treat as "no registration time" rather than a real
        ''' moment.
        ''' </summary>
        Private datumtijdregistratierdwField As Date
        
        Private transactiecoderdwField As String
        
        Public Property statuscode() As String
            Get
                Return Me.statuscodeField
            End Get
            Set
                Me.statuscodeField = value
            End Set
        End Property
        
        Public Property kortemelding() As String
            Get
                Return Me.kortemeldingField
            End Get
            Set
                Me.kortemeldingField = value
            End Set
        End Property
        
        Public Property extramelding() As String
            Get
                Return Me.extrameldingField
            End Get
            Set
                Me.extrameldingField = value
            End Set
        End Property
        
        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set
                Me.referentieidhenField = value
            End Set
        End Property
        
        Public Property isteruggemeldrdw() As Boolean
            Get
                Return Me.isteruggemeldrdwField
            End Get
            Set
                Me.isteruggemeldrdwField = value
            End Set
        End Property
        
        Public Property datumtijdregistratierdw() As Date
            Get
                Return Me.datumtijdregistratierdwField
            End Get
            Set
                Me.datumtijdregistratierdwField = value
            End Set
        End Property
        
        Public Property transactiecoderdw() As String
            Get
                Return Me.transactiecoderdwField
            End Get
            Set
                Me.transactiecoderdwField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declares no members; its whole shape comes from cORB_XMLOutBaseV2. It is a distinct type so
    ''' that it has its own XML type name and is the target of the cast in
    ''' OpvragenV2CompletedEventArgs.Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLOutOpvragenV2
        Inherits cORB_XMLOutBaseV2
    End Class
    
    ''' <summary>
    ''' Also declares no members and inherits everything from cORB_XMLOutBaseV2. It exists as a
    ''' separate type for its XML type name and for the cast in
    ''' VersturenV2CompletedEventArgs.Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLOutVersturenV2
        Inherits cORB_XMLOutBaseV2
    End Class
    
    ''' <summary>
    ''' Outcome part of cORB_XMLOutOpvragenVrijwaringsbewijs. transactieok is a Boolean that is
    ''' always present and False by default, and foutomschrijving is a string that is omitted when
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cOpvragenVrijwaringsbewijsResult
        
        Private transactieokField As Boolean
        
        Private foutomschrijvingField As String
        
        Public Property transactieok() As Boolean
            Get
                Return Me.transactieokField
            End Get
            Set
                Me.transactieokField = value
            End Set
        End Property
        
        Public Property foutomschrijving() As String
            Get
                Return Me.foutomschrijvingField
            End Get
            Set
                Me.foutomschrijvingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base of the non-V2 responses. The three XmlInclude entries let a serializer built for this
    ''' base type recognize those subclasses through xsi:type. A new subclass missing from this list
    ''' causes an exception when it is written through a base-typed reference.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutOpvragen)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutVersturen)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLOutOpvragenVrijwaringsbewijs))>  _
    Public Class cORB_XMLOutBase
        
        ''' <summary>
        ''' cClient also appears as the only member of cORB_XMLInBase, so requests and responses
        ''' each carry a client element of the same type.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Array field of news items. It stays Nothing until it is assigned or filled by
        ''' deserialization, so callers must test for Nothing before looping over it.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Typed as cVoertuigInput, not cVoertuigInputV2, so the V2 vehicle fields such as
        ''' tellerstand are not part of this response shape.
        ''' </summary>
        Private voertuigField As cVoertuigInput
        
        Private transactieField As cTransactieOutput
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializes as a nieuwsberichten wrapper element holding one nieuwsbericht element per
        ''' item. With IsNullable set to false, Nothing entries are not written as nil elements. A
        ''' Nothing array drops the wrapper, while an empty array writes an empty wrapper. With two
        ''' items, the wrapper holds two nieuwsbericht children, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to a request for the document, listed in the XmlInclude of cORB_XMLOutBase. It adds
    ''' a result object and a text field to the inherited members, and those inherited members are
    ''' written before them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLOutOpvragenVrijwaringsbewijs
        Inherits cORB_XMLOutBase
        
        Private opvragenvrijwaringsbewijsresultField As cOpvragenVrijwaringsbewijsResult
        
        ''' <summary>
        ''' Declared as String, not as a Byte array, so XmlSerializer handles it as plain xs:string
        ''' text. Any conversion of that text into file bytes is left to the caller.
        ''' </summary>
        Private pdfvrijwaringsbewijsField As String
        
        Public Property opvragenvrijwaringsbewijsresult() As cOpvragenVrijwaringsbewijsResult
            Get
                Return Me.opvragenvrijwaringsbewijsresultField
            End Get
            Set
                Me.opvragenvrijwaringsbewijsresultField = value
            End Set
        End Property
        
        Public Property pdfvrijwaringsbewijs() As String
            Get
                Return Me.pdfvrijwaringsbewijsField
            End Get
            Set
                Me.pdfvrijwaringsbewijsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members to cORB_XMLOutBase. It is a distinct type for its XML type name and for the
    ''' cast in OpvragenCompletedEventArgs.Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLOutOpvragen
        Inherits cORB_XMLOutBase
    End Class
    
    ''' <summary>
    ''' Adds no members to cORB_XMLOutBase. It is a distinct type for its XML type name and for the
    ''' cast in VersturenCompletedEventArgs.Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLOutVersturen
        Inherits cORB_XMLOutBase
    End Class
    
    ''' <summary>
    ''' Lookup key made of two strings, carried as transactieopvraging in cORB_XMLInOpvragen. Either
    ''' string left as Nothing is not sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cTransOpvraging
        
        Private referentieidhenField As String
        
        Private kentekenField As String
        
        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set
                Me.referentieidhenField = value
            End Set
        End Property
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' MustInherit, so every request object must be one of its subclasses. The four XmlInclude
    ''' entries let a serializer typed on this base write and read each of them through xsi:type. A
    ''' new request subclass has to be added here to pass through a base-typed serializer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInOpvragenVrijwaringsbewijs)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInOpvragen)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInVersturen)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInVersturenV2))>  _
    Public MustInherit Class cORB_XMLInBase
        
        ''' <summary>
        ''' The only member shared by all request types. Subclasses add their payload after it, so
        ''' the client element comes first in each request.
        ''' </summary>
        Private clientField As cClient
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request that pairs the inherited client with a cVoertuigInputV2, so its value-type fields
    ''' such as tellerstand are always present in the sent XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLInVersturenV2
        Inherits cORB_XMLInBase
        
        Private voertuigField As cVoertuigInputV2
        
        Public Property voertuig() As cVoertuigInputV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Concrete request that is itself the base of cORB_XMLInOpvragenVrijwaringsbewijs. Its own
    ''' XmlInclude makes that subclass known to a serializer built directly for cORB_XMLInOpvragen,
    ''' and not only to one built for cORB_XMLInBase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cORB_XMLInOpvragenVrijwaringsbewijs))>  _
    Public Class cORB_XMLInOpvragen
        Inherits cORB_XMLInBase
        
        Private transactieopvragingField As cTransOpvraging
        
        Public Property transactieopvraging() As cTransOpvraging
            Get
                Return Me.transactieopvragingField
            End Get
            Set
                Me.transactieopvragingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extends the lookup request by one flag and inherits both client and transactieopvraging. It
    ''' is listed in the XmlInclude of both ancestors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/orb/")>  _
    Public Class cORB_XMLInOpvragenVrijwaringsbewijs
        Inherits cORB_XMLInOpvragen
        
        ''' <summary>
        ''' Boolean, so it is always written, and a request built without setting it sends false.
        ''' </summary>
        Private istestvrijwaringsbewijsField As Boolean
        
        Public Property istestvrijwaringsbewijs() As Boolean
            Get
                Return Me.istestvrijwaringsbewijsField
            End Get
            Set
                Me.istestvrijwaringsbewijsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous call. AsyncCompletedEventArgs holds the error, the
    ''' cancellation flag and the caller's state, and this class adds the raw result array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class VersturenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is stored as passed in, so this object reads whatever the creator later places
        ''' in it. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these arguments. The error, the
        ''' cancellation flag and the user state go to the base class, which
        ''' RaiseExceptionIfNecessary later consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
        ''' call failed, and an InvalidOperationException when it was cancelled, so Result works
        ''' only on success. The first element is then cast. A Nothing element gives Nothing, an
        ''' element of another type throws InvalidCastException, and an empty array throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property Result() As cORB_XMLOutVersturen
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cORB_XMLOutVersturen)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as VersturenCompletedEventArgs, but its Result casts element 0 to
    ''' cORB_XMLOutOpvragen.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class OpvragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws before the cast when Error is set or Cancelled is True. Otherwise it returns
        ''' element 0 as cORB_XMLOutOpvragen, or Nothing when that element is Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As cORB_XMLOutOpvragen
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cORB_XMLOutOpvragen)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as cORB_XMLOutVersturenV2, whose members come from
    ''' cORB_XMLOutBaseV2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class VersturenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this after a failed or cancelled call throws, so a handler checks Error and
        ''' Cancelled first and reads Result only when both are clear.
        ''' </summary>
        Public ReadOnly Property Result() As cORB_XMLOutVersturenV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cORB_XMLOutVersturenV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as cORB_XMLOutOpvragenV2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class OpvragenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Follows the same order of steps: check for an error or cancellation, then cast element
        ''' 0. An element of a different class causes InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As cORB_XMLOutOpvragenV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cORB_XMLOutOpvragenV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, except that Result is a String rather than a response object. This is the only
    ''' difference from VersturenCompletedEventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class VersturenRuwCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The exception check runs first. CType from Object to String then goes through Visual
        ''' Basic's runtime conversion instead of a plain reference cast, and a Nothing element
        ''' gives Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as VersturenRuwCompletedEventArgs, with Result read as a String.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class OpvragenRuwCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation, otherwise returns element 0 converted to String. An
        ''' empty results array throws IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as cORB_XMLOutOpvragenVrijwaringsbewijs, the response
    ''' carrying the result object and the text field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class OpvragenVrijwaringsbewijsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this after a failure throws TargetInvocationException, whose InnerException is
        ''' the original error. After success it returns element 0 cast to the response type.
        ''' </summary>
        Public ReadOnly Property Result() As cORB_XMLOutOpvragenVrijwaringsbewijs
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cORB_XMLOutOpvragenVrijwaringsbewijs)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as OpvragenVrijwaringsbewijsCompletedEventArgs, but its Result is a String.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Class OpvragenVrijwaringsbewijsRuwCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Checks for an error or cancellation first, then converts element 0 to String, so a
        ''' Nothing element yields Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
