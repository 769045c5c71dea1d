Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Message types of the VWE APK service (wsAPK.vb), in its XML namespace http://www.xmlMode.net/apk/.
' Nine of the operations' EventArgs stand in ../../xmlmode_easy/Reference.vb (same namespace).
Namespace nl.vwe.diensten.apk
    
    ''' <summary>
    ''' Who calls: authentication, session and the caller's own reference. clsVweXmlAlgemeen fills it
    ''' before every call; the reply sends it back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cClient
        
        ''' <summary>
        ''' Starts as Nothing. XmlSerializer writes no element for a reference member that is
        ''' Nothing, so a cClient with only authenticatie filled produces a client element holding
        ''' just that one child.
        ''' </summary>
        Private authenticatieField As cAuthenticatie
        
        ''' <summary>
        ''' A separate session part means a message can carry credentials, a session key, or both.
        ''' Each goes out as its own nested element under client.
        ''' </summary>
        Private sessieField As cSessie
        
        ''' <summary>
        ''' The caller's own reference sits one level deeper, as referentie/info, because
        ''' cClientReferentie wraps a single string.
        ''' </summary>
        Private referentieField As cClientReferentie
        
        ''' <summary>
        ''' XmlSerializer maps each public read/write property, not the private field behind it, to
        ''' a child element with the same name, in declaration order. Renaming or reordering a
        ''' property here or in any other message type changes the XML the service receives and the
        ''' XML read back from it.
        ''' </summary>
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set
                ' The setter stores the reference as given, so the caller and this cClient share
                ' one cAuthenticatie. A change made to it after assignment still shows up when the
                ' client is serialized.
                Me.authenticatieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a sessie element holding sessionkey. It is left out entirely while the
        ''' property is Nothing.
        ''' </summary>
        Public Property sessie() As cSessie
            Get
                Return Me.sessieField
            End Get
            Set
                ' Like the other setters, this stores the reference unchanged. Assigning Nothing
                ' removes the sessie element from the next serialization.
                Me.sessieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written last inside client because it is declared last.
        ''' </summary>
        Public Property referentie() As cClientReferentie
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two credential sets side by side. Either may be left Nothing and is then missing from
    ''' the XML, so one type serves messages that authenticate as reseller, as end user or as both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAuthenticatie
        
        ''' <summary>
        ''' Reseller credentials, written as a reseller element with klantnummer, inlognaam and
        ''' wachtwoord children.
        ''' </summary>
        Private resellerField As cReseller
        
        ''' <summary>
        ''' End-user credentials, which add easykeycode to the same three fields.
        ''' </summary>
        Private eindgebruikerField As cEindgebruiker
        
        ''' <summary>
        ''' Declared before eindgebruiker, so the reseller element comes first under authenticatie
        ''' whenever both are set.
        ''' </summary>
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
    ''' Three plain strings with no checks, trimming or case handling here. Whatever text is set
    ''' goes into the XML as is, while Nothing leaves the element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cReseller
        
        ''' <summary>
        ''' Customer number kept as text, so leading zeros or letters survive unchanged.
        ''' </summary>
        Private klantnummerField As String
        
        ''' <summary>
        ''' Login name, unchecked here.
        ''' </summary>
        Private inlognaamField As String
        
        ''' <summary>
        ''' Password text for the reseller set. It is only copied in and out by the property below.
        ''' </summary>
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
    ''' Shares klantnummer, inlognaam and wachtwoord with cReseller but does not inherit from it.
    ''' The two therefore cannot stand in for each other in code, and each keeps its own XML type
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cEindgebruiker
        
        ''' <summary>
        ''' Same element name as in cReseller. The parent element, reseller or eindgebruiker, tells
        ''' the two apart in the XML.
        ''' </summary>
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
        ''' <summary>
        ''' Only the end-user set has this fourth credential. Being declared last, it is written
        ''' after the other three.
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
        
        ''' <summary>
        ''' Nothing leaves easykeycode out of the eindgebruiker element, while the other three
        ''' members are still written if set.
        ''' </summary>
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
    ''' Wraps one string so the reference travels as a nested element. Adding members here would add
    ''' sibling elements under referentie.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cClientReferentie
        
        ''' <summary>
        ''' Free text with no length or format check in this class.
        ''' </summary>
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
    ''' One-string wrapper. The session key is opaque here and is copied in and out without
    ''' interpretation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cSessie
        
        ''' <summary>
        ''' Nothing leaves the sessionkey element out, so the sessie element is written empty.
        ''' </summary>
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
    ''' Outcome of the login. Code 0 means the call was accepted; any other code comes with melding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' Short holds -32768 to 32767. As a value type it is always written, so an unset result
        ''' goes out as 0. A reply with no code element also deserializes to 0, the same value that
        ''' marks an accepted call.
        ''' </summary>
        Private codeField As Short
        
        ''' <summary>
        ''' Nothing when the reply carries no melding element. Readers that show it should allow for
        ''' that.
        ''' </summary>
        Private meldingField As String
        
        ''' <summary>
        ''' The property type fixes the range. A reply whose code does not fit in a Short fails to
        ''' deserialize rather than being truncated.
        ''' </summary>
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
    ''' A news item. Every reply type in this namespace carries an array of these under
    ''' nieuwsberichten, each written as a nieuwsbericht element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class CNieuwsBericht
        
        ''' <summary>
        ''' Heading of the item.
        ''' </summary>
        Private kopField As String
        
        ''' <summary>
        ''' Body text of the item, kept as a single string with no markup handling here.
        ''' </summary>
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
    ''' The RDW transaction as registered: status, messages, the date and time of registration and
    ''' the new expiry date of the inspection.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cTransactieOutput
        
        ''' <summary>
        ''' Status code kept as a String, so codes with leading zeros or letters survive and no
        ''' numeric parsing happens in this class.
        ''' </summary>
        Private statuscodeField As String
        
        ''' <summary>
        ''' Short message text. It is Nothing when the element is absent from the reply.
        ''' </summary>
        Private kortemeldingField As String
        
        ''' <summary>
        ''' Additional message text, with the same Nothing rule as kortemelding.
        ''' </summary>
        Private extrameldingField As String
        
        ''' <summary>
        ''' Same element name as the lookup key in cTransOpvraging and cOpvragenKeuringsrapport, the
        ''' field a later query sends to pick out a transaction.
        ''' </summary>
        Private referentieidhenField As String
        
        ''' <summary>
        ''' A Boolean value type is always written. It is False when never set, and also False after
        ''' reading a reply that lacks the element.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean
        
        ''' <summary>
        ''' Date members are value types too and are written as xs:dateTime. A reply without the
        ''' element leaves Date.MinValue here, which cannot be told apart from a minimum value that
        ''' was actually sent.
        ''' </summary>
        Private datumtijdregistratierdwField As Date
        
        ''' <summary>
        ''' First admission date, under the same Date rules. Test against Date.MinValue before
        ''' treating it as a real date.
        ''' </summary>
        Private datumtijdeerstetoelatingField As Date
        
        ''' <summary>
        ''' New expiry date, under the same Date rules. The Kind of the value decides whether an
        ''' offset or Z is written after the time.
        ''' </summary>
        Private vervaldatumkeuringField As Date
        
        ''' <summary>
        ''' Transaction code kept as text, with no parsing here.
        ''' </summary>
        Private transactiecoderdwField As String
        
        ''' <summary>
        ''' A string rather than a number or TimeSpan, so no unit or format is imposed by this
        ''' class. Any parsing is left to the code that reads it.
        ''' </summary>
        Private wachttijdField As String
        
        ''' <summary>
        ''' The order of the ten properties below is the order of the child elements inside
        ''' transactie.
        ''' </summary>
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
        
        ''' <summary>
        ''' Read from and written to the Boolean field, so the XML must hold true, false, 1 or 0.
        ''' Any other text makes deserialization fail.
        ''' </summary>
        Public Property isteruggemeldrdw() As Boolean
            Get
                Return Me.isteruggemeldrdwField
            End Get
            Set
                Me.isteruggemeldrdwField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On reading, the xs:dateTime text is parsed into a Date. A value without an offset comes
        ''' back with Kind Unspecified.
        ''' </summary>
        Public Property datumtijdregistratierdw() As Date
            Get
                Return Me.datumtijdregistratierdwField
            End Get
            Set
                Me.datumtijdregistratierdwField = value
            End Set
        End Property
        
        Public Property datumtijdeerstetoelating() As Date
            Get
                Return Me.datumtijdeerstetoelatingField
            End Get
            Set
                Me.datumtijdeerstetoelatingField = value
            End Set
        End Property
        
        Public Property vervaldatumkeuring() As Date
            Get
                Return Me.vervaldatumkeuringField
            End Get
            Set
                Me.vervaldatumkeuringField = value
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
        
        Public Property wachttijd() As String
            Get
                Return Me.wachttijdField
            End Get
            Set
                Me.wachttijdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Selects an earlier transaction by licence plate and the garage's own reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cTransOpvraging
        
        ''' <summary>
        ''' Not normalised. A plate spelled with or without dashes, or in lower case, is sent
        ''' exactly as given.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' Key used together with kenteken to select one earlier transaction.
        ''' </summary>
        Private referentieidhenField As String
        
        ''' <summary>
        ''' Written before referentieidhen inside transactieopvraging because it is declared first.
        ''' </summary>
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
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
    End Class
    
    ''' <summary>
    ''' Vehicle fields shared by the V2 and V3 messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cVoertuigAPKV3)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cVoertuigAPKV2))>  _
    Public Class CVoertuigBase
        
        ''' <summary>
        ''' The XmlInclude attributes above let XmlSerializer accept cVoertuigAPKV2 and
        ''' cVoertuigAPKV3 objects where CVoertuigBase is the declared type, and write them with
        ''' xsi:type. For a subclass, these five base members are written before the subclass's own
        ''' members.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' Report code kept as text, unchecked here.
        ''' </summary>
        Private meldcodeField As String
        
        ''' <summary>
        ''' Make, as free text.
        ''' </summary>
        Private merkField As String
        
        ''' <summary>
        ''' Model or type, as free text.
        ''' </summary>
        Private modeltypeField As String
        
        ''' <summary>
        ''' Chassis number kept as text, so letters and digits pass through unchanged.
        ''' </summary>
        Private chassisnummerField As String
        
        ''' <summary>
        ''' kenteken is the first element of every vehicle, whether V2 or V3.
        ''' </summary>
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
        
        Public Property merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property
        
        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cVoertuigAPKV2
        Inherits CVoertuigBase
        
        ''' <summary>
        ''' Integer reaches 2,147,483,647 and is always written, so an unset reading goes out as 0.
        ''' V2 has no unit element, so the number carries no distance unit of its own.
        ''' </summary>
        Private kilometerstandField As Integer
        
        ''' <summary>
        ''' Written after the five base elements, as the last child of voertuig in V2 messages.
        ''' </summary>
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
    ''' V3 reports the odometer reading with its unit (K kilometres, M miles).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cVoertuigAPKV3
        Inherits CVoertuigBase
        
        ''' <summary>
        ''' V3's odometer reading. It is an always-written Integer like the V2 field, but with a
        ''' different element name, so V2 and V3 vehicle XML is not interchangeable.
        ''' </summary>
        Private tellerstandField As Integer
        
        ''' <summary>
        ''' Unit kept as a String and not validated here, so any other text passes through this
        ''' class unchanged.
        ''' </summary>
        Private afstandseenheidtellerstandField As String
        
        Public Property tellerstand() As Integer
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written after tellerstand. The reading and its unit travel as two sibling elements.
        ''' </summary>
        Public Property afstandseenheidtellerstand() As String
            Get
                Return Me.afstandseenheidtellerstandField
            End Get
            Set
                Me.afstandseenheidtellerstandField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The inspection itself: inspector, result, kind of approval and the coded repair, advice and
    ''' remark points.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cApkInvoerV2
        
        ''' <summary>
        ''' Inspector card number, as text.
        ''' </summary>
        Private keurmeesterpasnummerField As String
        
        ''' <summary>
        ''' PIN as text, so leading zeros are kept. It is copied in and out without any check here.
        ''' </summary>
        Private keurmeesterpincodeField As String
        
        ''' <summary>
        ''' A value type, so always written. An instance on which it was never set is sent as False.
        ''' </summary>
        Private goedgekeurdField As Boolean
        
        ''' <summary>
        ''' Kind of approval, as a free string with no fixed list of values in this class.
        ''' </summary>
        Private soorterkenningField As String
        
        ''' <summary>
        ''' Each of the four arrays is written as a wrapper element named after its property,
        ''' holding one child per entry named by its XmlArrayItem. Nothing omits the wrapper, a
        ''' zero-length array writes an empty one, and on reading an absent wrapper gives Nothing
        ''' while an empty one gives a zero-length array.
        ''' </summary>
        Private reparatiepuntenField() As Reparatiepunt
        
        ''' <summary>
        ''' Repair-advice points, kept in a separate array from repairs and plain advice.
        ''' </summary>
        Private reparatieadviespuntenField() As ReparatieAdviespunt
        
        ''' <summary>
        ''' Advice points, each only a code.
        ''' </summary>
        Private adviespuntenField() As Adviespunt
        
        ''' <summary>
        ''' Remarks, each only a code.
        ''' </summary>
        Private opmerkingenField() As Opmerking
        
        Public Property keurmeesterpasnummer() As String
            Get
                Return Me.keurmeesterpasnummerField
            End Get
            Set
                Me.keurmeesterpasnummerField = value
            End Set
        End Property
        
        Public Property keurmeesterpincode() As String
            Get
                Return Me.keurmeesterpincodeField
            End Get
            Set
                Me.keurmeesterpincodeField = value
            End Set
        End Property
        
        Public Property goedgekeurd() As Boolean
            Get
                Return Me.goedgekeurdField
            End Get
            Set
                Me.goedgekeurdField = value
            End Set
        End Property
        
        Public Property soorterkenning() As String
            Get
                Return Me.soorterkenningField
            End Get
            Set
                Me.soorterkenningField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable:=false means a Nothing entry is not written as xsi:nil. No element is
        ''' produced for it, so the XML can hold fewer items than the array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("reparatiepunt", IsNullable:=false)>  _
        Public Property reparatiepunten() As Reparatiepunt()
            Get
                Return Me.reparatiepuntenField
            End Get
            Set
                Me.reparatiepuntenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry goes out as a reparatieadviespunt element inside reparatieadviespunten.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("reparatieadviespunt", IsNullable:=false)>  _
        Public Property reparatieadviespunten() As ReparatieAdviespunt()
            Get
                Return Me.reparatieadviespuntenField
            End Get
            Set
                Me.reparatieadviespuntenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry goes out as an adviespunt element inside adviespunten.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("adviespunt", IsNullable:=false)>  _
        Public Property adviespunten() As Adviespunt()
            Get
                Return Me.adviespuntenField
            End Get
            Set
                Me.adviespuntenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry goes out as an opmerking element inside opmerkingen.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("opmerking", IsNullable:=false)>  _
        Public Property opmerkingen() As Opmerking()
            Get
                Return Me.opmerkingenField
            End Get
            Set
                Me.opmerkingenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A repair point is a code plus how many times it applies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class Reparatiepunt
        
        ''' <summary>
        ''' Code as text, with no lookup or check against a list in this class.
        ''' </summary>
        Private codeField As String
        
        ''' <summary>
        ''' Short, so at most 32767. Always written, so an entry without a set count goes out with
        ''' aantal 0.
        ''' </summary>
        Private aantalField As Short
        
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property aantal() As Short
            Get
                Return Me.aantalField
            End Get
            Set
                Me.aantalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds only a code. It is kept apart from Adviespunt and Opmerking despite the same shape, so
    ''' each array stays typed and each item keeps its own XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class ReparatieAdviespunt
        
        Private codeField As String
        
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same one-code shape as ReparatieAdviespunt, but its own type so the adviespunten array
    ''' cannot receive other points by mistake.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class Adviespunt
        
        Private codeField As String
        
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Remark as a code only. Any text belonging to the code is not carried in this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class Opmerking
        
        Private codeField As String
        
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base holding only the code. The XmlInclude lets XmlSerializer accept cGebrek where
    ''' GebrekBase is declared, writing it with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cGebrek))>  _
    Public Class GebrekBase
        
        ''' <summary>
        ''' Written before omschrijving in a cGebrek, because base members come first.
        ''' </summary>
        Private codeField As String
        
        Public Property code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One defect of the defect list: its code and its text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cGebrek
        Inherits GebrekBase
        
        ''' <summary>
        ''' Description text of the defect, and the only member cGebrek adds to the inherited code.
        ''' </summary>
        Private omschrijvingField As String
        
        Public Property omschrijving() As String
            Get
                Return Me.omschrijvingField
            End Get
            Set
                Me.omschrijvingField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The defect list valid on datumopvraging is asked for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cOpvragenGebrekenInput
        
        ''' <summary>
        ''' Written as xs:dateTime, including the time part. A value that was never set goes out as
        ''' Date.MinValue, so set it before sending.
        ''' </summary>
        Private datumopvragingField As Date
        
        ''' <summary>
        ''' The Kind of the assigned value decides whether an offset, Z or nothing follows the time
        ''' in the XML.
        ''' </summary>
        Public Property datumopvraging() As Date
            Get
                Return Me.datumopvragingField
            End Get
            Set
                Me.datumopvragingField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cOpvragenGebrekenResult
        
        ''' <summary>
        ''' The three result types in this namespace share this transactieok and foutomschrijving
        ''' pair. A reply lacking transactieok reads as False.
        ''' </summary>
        Private transactieokField As Boolean
        
        ''' <summary>
        ''' Error text, Nothing when the reply carries none.
        ''' </summary>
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
    ''' Current PIN plus the new one for the inspector card given in keurmeesterpasnummer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cWijzigKmPincode
        
        ''' <summary>
        ''' Card whose PIN is to change, as text.
        ''' </summary>
        Private keurmeesterpasnummerField As String
        
        ''' <summary>
        ''' The PIN in force before the change.
        ''' </summary>
        Private keurmeesterpincodeField As String
        
        ''' <summary>
        ''' The replacement PIN. No format or equality check against the old PIN is made here.
        ''' </summary>
        Private keurmeesterpincodenieuwField As String
        
        Public Property keurmeesterpasnummer() As String
            Get
                Return Me.keurmeesterpasnummerField
            End Get
            Set
                Me.keurmeesterpasnummerField = value
            End Set
        End Property
        
        Public Property keurmeesterpincode() As String
            Get
                Return Me.keurmeesterpincodeField
            End Get
            Set
                Me.keurmeesterpincodeField = value
            End Set
        End Property
        
        Public Property keurmeesterpincodenieuw() As String
            Get
                Return Me.keurmeesterpincodenieuwField
            End Get
            Set
                Me.keurmeesterpincodenieuwField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of the PIN change, with the same two members as the other result types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cWijzigKmPincodeResult
        
        ''' <summary>
        ''' False either when the change was refused or when the element was missing.
        ''' </summary>
        Private transactieokField As Boolean
        
        ''' <summary>
        ''' Nothing when the reply gives no error text.
        ''' </summary>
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
    ''' Same two members as cTransOpvraging but a separate type. It carries its own XML type name,
    ''' and the two are not interchangeable in code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cOpvragenKeuringsrapport
        
        ''' <summary>
        ''' Plate of the inspection whose report is requested, sent as given.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' Together with kenteken, identifies the transaction whose report is wanted.
        ''' </summary>
        Private referentieidhenField As String
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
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
    End Class
    
    ''' <summary>
    ''' Result flag and error text for the report request. The report itself arrives next to it in
    ''' the reply, not inside it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cOpvragenKeuringsrapportResult
        
        ''' <summary>
        ''' A value type, so False when the reply omits it.
        ''' </summary>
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
    ''' Request for sending an inspection in V2 form. client is written first, then vehicle, then
    ''' inspection, following declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInVersturenV2
        
        ''' <summary>
        ''' Carries authentication, session and the caller's reference. Every request type in this
        ''' namespace starts with it.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' Typed as the V2 vehicle, so the odometer goes out as kilometerstand without a unit.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV2
        
        ''' <summary>
        ''' The inspection content for this request.
        ''' </summary>
        Private apkField As cApkInvoerV2
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same three parts as the V2 request. Only the vehicle type differs, which switches the
    ''' odometer to tellerstand with a unit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInVersturenV3
        
        Private clientField As cClient
        
        ''' <summary>
        ''' The V3 vehicle, which adds the distance unit beside the reading.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        ''' <summary>
        ''' Still cApkInvoerV2 in V3. The inspection part is the same type in both message versions.
        ''' </summary>
        Private apkField As cApkInvoerV2
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lookup request: client plus a kenteken/referentieidhen selection, nothing else.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragen
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Selection key for the transaction to fetch.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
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
    ''' Same members as cAPK_XMLInOpvragen. The distinct class gives the request its own XML type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragenRDW
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Selection key, with the same element name as in the other lookup requests.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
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
    ''' Same client-plus-selection shape as the two lookup requests above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInSteekproef
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Selects the transaction this request refers to.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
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
    ''' Requests the defect list. Instead of a transaction selection it carries the date wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragenGebreken
        
        Private clientField As cClient
        
        ''' <summary>
        ''' The date part, written as a gebrekengegevens element.
        ''' </summary>
        Private gebrekengegevensField As cOpvragenGebrekenInput
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property gebrekengegevens() As cOpvragenGebrekenInput
            Get
                Return Me.gebrekengegevensField
            End Get
            Set
                Me.gebrekengegevensField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request carrying the PIN change next to the client part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInWijzigKmPincode
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Holds both the old and the new PIN.
        ''' </summary>
        Private wijzigkmpincodeField As cWijzigKmPincode
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property wijzigkmpincode() As cWijzigKmPincode
            Get
                Return Me.wijzigkmpincodeField
            End Get
            Set
                Me.wijzigkmpincodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same client-plus-selection shape as the lookup requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragenKiGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Selects the transaction whose data is asked for.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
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
    ''' Same shape again. The reply type, not the request, adds a vehicle.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragenKmGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Selects the transaction whose odometer data is asked for.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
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
    ''' The only request that carries a selection and a vehicle. The selection picks the transaction
    ''' and the V3 vehicle holds the new reading with its unit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInWijzigenKmGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Written before voertuig, so the selection precedes the vehicle data in the XML.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging
        
        ''' <summary>
        ''' The V3 type, so the unit travels with the changed reading.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property transactieopvraging() As cTransOpvraging
            Get
                Return Me.transactieopvragingField
            End Get
            Set
                Me.transactieopvragingField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Report request: client plus its own kenteken/referentieidhen pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLInOpvragenKeuringsrapport
        
        Private clientField As cClient
        
        ''' <summary>
        ''' The report selection, written as an opvragenkeuringsrapport element.
        ''' </summary>
        Private opvragenkeuringsrapportField As cOpvragenKeuringsrapport
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        Public Property opvragenkeuringsrapport() As cOpvragenKeuringsrapport
            Get
                Return Me.opvragenkeuringsrapportField
            End Get
            Set
                Me.opvragenkeuringsrapportField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to a V2 send. Login outcome and news come first, then the registered transaction and
    ''' its type, then the vehicle and inspection as the service returns them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutVersturenV2
        
        ''' <summary>
        ''' The client part as returned in the reply.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' Check this before reading the rest. Its code alone tells accepted from refused.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Nothing when the reply has no nieuwsberichten wrapper, a zero-length array when the
        ''' wrapper is empty. Code that loops over it must allow for both.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' The registered transaction, with dates and status. Nothing when the reply holds no
        ''' transactie element.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' Transaction type as free text, with no fixed list in this class.
        ''' </summary>
        Private transactietypeField As String
        
        ''' <summary>
        ''' Vehicle data in V2 form, as found in the reply.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV2
        
        ''' <summary>
        ''' Inspection data as found in the reply, including its four point arrays.
        ''' </summary>
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same seven members and order as the V2 send reply. The separate class gives the lookup reply
    ''' its own XML type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenV2
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of the lookup call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' The looked-up transaction. Its Date members hold Date.MinValue when the reply left them
        ''' out.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        Private voertuigField As cVoertuigAPKV2
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same seven-member layout as the other V2 replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenRDWV2
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Transaction as returned for this lookup.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        Private voertuigField As cVoertuigAPKV2
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same seven-member layout as the other V2 replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutSteekproefV2
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Transaction the request selected.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        Private voertuigField As cVoertuigAPKV2
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV2
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to a V3 send. The layout matches the V2 reply, but voertuig is the V3 type with the
    ''' unit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutVersturenV3
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of the V3 send.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Registration result of the V3 send, including the new expiry date.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        ''' <summary>
        ''' V3 vehicle, so tellerstand and its unit are read back together.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' V3 form of the lookup reply, identical to the V2 one except for the vehicle type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenV3
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of the V3 lookup.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        ''' <summary>
        ''' V3 vehicle of the looked-up transaction.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' V3 form of the seven-member reply for this lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenRDWV3
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        ''' <summary>
        ''' V3 vehicle from the reply.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' V3 form of the seven-member reply for this request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutSteekproefV3
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        Private transactietypeField As String
        
        ''' <summary>
        ''' V3 vehicle from the reply.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
        Private apkField As cApkInvoerV2
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property transactietype() As String
            Get
                Return Me.transactietypeField
            End Get
            Set
                Me.transactietypeField = value
            End Set
        End Property
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property apk() As cApkInvoerV2
            Get
                Return Me.apkField
            End Get
            Set
                Me.apkField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Defect list reply. After login and news come a result flag and the defects themselves, with
    ''' no transaction or vehicle.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenGebreken
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome. transactieok in the result below is a separate flag for the list itself.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Check transactieok here before using gebreken.
        ''' </summary>
        Private opvragengebrekenresultField As cOpvragenGebrekenResult
        
        ''' <summary>
        ''' Typed cGebrek rather than GebrekBase, so every item read from a gebrek element is
        ''' created as cGebrek with both code and omschrijving.
        ''' </summary>
        Private gebrekenField() As cGebrek
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        Public Property opvragengebrekenresult() As cOpvragenGebrekenResult
            Get
                Return Me.opvragengebrekenresultField
            End Get
            Set
                Me.opvragengebrekenresultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are read from gebrek elements inside the gebreken wrapper. Nothing when the
        ''' wrapper is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("gebrek", IsNullable:=false)>  _
        Public Property gebreken() As cGebrek()
            Get
                Return Me.gebrekenField
            End Get
            Set
                Me.gebrekenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' PIN change reply. It returns the transaction, the change request as received, and a separate
    ''' result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutWijzigKmPincode
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome, separate from the change result below.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Transaction part of the reply. It may be Nothing when the reply has no such element.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' The change request as it comes back, with the same three members as sent.
        ''' </summary>
        Private wijzigkmpincodeField As cWijzigKmPincode
        
        ''' <summary>
        ''' Whether the PIN change itself succeeded, and the error text if not.
        ''' </summary>
        Private wijzigkmpincoderesultField As cWijzigKmPincodeResult
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property wijzigkmpincode() As cWijzigKmPincode
            Get
                Return Me.wijzigkmpincodeField
            End Get
            Set
                Me.wijzigkmpincodeField = value
            End Set
        End Property
        
        Public Property wijzigkmpincoderesult() As cWijzigKmPincodeResult
            Get
                Return Me.wijzigkmpincoderesultField
            End Get
            Set
                Me.wijzigkmpincoderesultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply carrying only login, news and a transaction, with no vehicle or inspection part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenKiGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' The only data part of this reply besides login and news.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
    ''' Reply adding the V3 vehicle after the transaction, so the reading and its unit are returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenKmGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of this call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' Vehicle with tellerstand and unit as held for the selected transaction.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same five members as the odometer lookup reply. The vehicle reflects the reading as the
    ''' service returns it after the change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutWijzigenKmGegevens
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome of the change call.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' V3 vehicle as returned after the change.
        ''' </summary>
        Private voertuigField As cVoertuigAPKV3
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        
        Public Property voertuig() As cVoertuigAPKV3
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Report reply: login, news, a result flag and the report text. There is no transaction part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/apk/")>  _
    Public Class cAPK_XMLOutOpvragenKeuringsrapport
        
        Private clientField As cClient
        
        ''' <summary>
        ''' Login outcome, separate from the report result.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' Check transactieok here before using pdfkeuringsrapport.
        ''' </summary>
        Private opvragenkeuringsrapportresultField As cOpvragenKeuringsrapportResult
        
        ''' <summary>
        ''' The report travels as a string. This class does no decoding or file handling; the text
        ''' is stored exactly as read from the XML.
        ''' </summary>
        Private pdfkeuringsrapportField As String
        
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=false)>  _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        Public Property opvragenkeuringsrapportresult() As cOpvragenKeuringsrapportResult
            Get
                Return Me.opvragenkeuringsrapportresultField
            End Get
            Set
                Me.opvragenkeuringsrapportresultField = value
            End Set
        End Property
        
        Public Property pdfkeuringsrapport() As String
            Get
                Return Me.pdfkeuringsrapportField
            End Get
            Set
                Me.pdfkeuringsrapportField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for an asynchronous VersturenV2 call. Error, cancel flag and user state go
    ''' to the base class, and the reply waits in results until Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VersturenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the call. The reply is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these args. userState is passed on
        ''' so a handler can match the completion to the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result either throws or returns the reply, so handlers should check Error and
        ''' Cancelled first if they want to avoid an exception.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutVersturenV2
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. In those cases the cast below
                ' is never reached.
                Me.RaiseExceptionIfNecessary
                ' CType casts the first element. A wrong type there raises InvalidCastException, a
                ' Nothing element yields Nothing, and a Nothing array raises
                ' NullReferenceException.
                Return CType(Me.results(0),cAPK_XMLOutVersturenV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for an asynchronous VersturenV3 call, built the same way as the V2 args but
    ''' typed to the V3 reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VersturenV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results. Result reads only index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same Friend constructor as the other args: base gets error, cancel flag and state, and
        ''' this class keeps the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed to cAPK_XMLOutVersturenV3, so the vehicle comes back with tellerstand and unit.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutVersturenV3
            Get
                ' Throws instead of returning when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to the V3 send reply.
                Return CType(Me.results(0),cAPK_XMLOutVersturenV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for an asynchronous V3 lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results. The reply is expected at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancel flag and user state go to the base class unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the V3 lookup reply once the checks pass.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenV3
            Get
                ' Failure or cancellation surfaces here as an exception, not as a Nothing result.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to cAPK_XMLOutOpvragenV3.
                Return CType(Me.results(0),cAPK_XMLOutOpvragenV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous V3 call whose reply type is cAPK_XMLOutOpvragenRDWV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenRdwV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results. Result reads index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array after the base class takes error, cancel flag and state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed to the matching V3 reply.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutOpvragenRDWV3
            Get
                ' Throws for a failed or cancelled call before any cast.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to cAPK_XMLOutOpvragenRDWV3.
                Return CType(Me.results(0),cAPK_XMLOutOpvragenRDWV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the asynchronous V3 call whose reply type is cAPK_XMLOutSteekproefV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SteekproefGezienV3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results. Result reads index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as the other args in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed to the V3 reply of this call.
        ''' </summary>
        Public ReadOnly Property Result() As cAPK_XMLOutSteekproefV3
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to cAPK_XMLOutSteekproefV3.
                Return CType(Me.results(0),cAPK_XMLOutSteekproefV3)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the VersturenV2 completion event. sender is the raising object and e
    ''' holds the reply in e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersturenV2CompletedEventHandler(ByVal sender As Object, ByVal e As VersturenV2CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenV2 completion event. The reply is read from e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenV2CompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenV2CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenRdwV2 completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenRdwV2CompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenRdwV2CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the SteekproefGezienV2 completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SteekproefGezienV2CompletedEventHandler(ByVal sender As Object, ByVal e As SteekproefGezienV2CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the VersturenV3 completion event. e.Result gives
    ''' cAPK_XMLOutVersturenV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersturenV3CompletedEventHandler(ByVal sender As Object, ByVal e As VersturenV3CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenV3 completion event. e.Result gives cAPK_XMLOutOpvragenV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenV3CompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenV3CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenRdwV3 completion event. e.Result gives
    ''' cAPK_XMLOutOpvragenRDWV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenRdwV3CompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenRdwV3CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the SteekproefGezienV3 completion event. e.Result gives
    ''' cAPK_XMLOutSteekproefV3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SteekproefGezienV3CompletedEventHandler(ByVal sender As Object, ByVal e As SteekproefGezienV3CompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenGebreken completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenGebrekenCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenGebrekenCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the WijzigKmPincode completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub WijzigKmPincodeCompletedEventHandler(ByVal sender As Object, ByVal e As WijzigKmPincodeCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenKiGegevens completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenKiGegevensCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenKiGegevensCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenKmGegevens completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenKmGegevensCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenKmGegevensCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the WijzigenKmGegevens completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub WijzigenKmGegevensCompletedEventHandler(ByVal sender As Object, ByVal e As WijzigenKmGegevensCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the OpvragenKeuringsrapport completion event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenKeuringsrapportCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenKeuringsrapportCompletedEventArgs)
    
End Namespace
