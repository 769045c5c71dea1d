Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Message types, EventArgs and delegates of the VWE OKR service (wsOKR in Reference.vb), XML namespace
' http://www.xmlMode.net/okr/.
Namespace nl.vwe.xmlmode_easyOkr
    
    ''' <summary>
    ''' Who calls: authentication, session and the caller's own reference (clsVweXmlAlgemeen.mtdVweAlgemeenOkr).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class cClient
        
        ''' <summary>
        ''' Defines the messages of an odometer-reading service as classes for XmlSerializer, which
        ''' writes each public property as a child element. Requests derive from RequestBase and
        ''' replies from ResponseBase, so every message carries the cClient block of credentials,
        ''' session key and caller reference, and replies also add a login result and news items.
        ''' The XmlInclude lists on the base classes let derived messages travel through base-typed
        ''' members. Each CompletedEventArgs keeps the raw result array of an asynchronous call, and
        ''' its Result rethrows a failure or cancellation before casting slot 0. The matching
        ''' delegates give the handler signatures.
        ''' </summary>
        Private authenticatieField As cAuthenticatie
        
        Private sessieField As cSessie
        
        Private referentieField As cClientReferentie
        
        ''' <summary>
        ''' Nested authenticatie element; when it is left Nothing the serializer writes no
        ''' authenticatie element, because reference-typed members at Nothing are skipped.
        ''' </summary>
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set
                Me.authenticatieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class requires credentials, a session key or both; each may be set or
        ''' left Nothing independently.
        ''' </summary>
        Public Property sessie() As cSessie
            Get
                Return Me.sessieField
            End Get
            Set
                Me.sessieField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The caller's own text, wrapped in cClientReferentie as its info child.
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
    ''' Groups two credential sets, reseller and eindgebruiker; either may be Nothing, and then its
    ''' element is left out of the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class cAuthenticatie
        
        ''' <summary>
        ''' Reseller credentials form their own element beside eindgebruiker rather than being
        ''' nested in it.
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
    ''' Holds klantnummer, inlognaam and wachtwoord as strings. cEindgebruiker repeats these three
    ''' and adds easykeycode, but the two classes share no base type, so values move between them
    ''' only property by property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class cReseller
        
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
        ''' <summary>
        ''' A String rather than a number, so leading zeros and letters pass through unchanged; for
        ''' example, 00123 stays 00123.
        ''' </summary>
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
    ''' Same three credential properties as cReseller plus easykeycode; as a separate class, a
    ''' cReseller instance cannot be assigned to cAuthenticatie.eindgebruiker.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class cEindgebruiker
        
        ''' <summary>
        ''' Begins with the same three credential fields as cReseller, so code filling both can
        ''' follow one pattern but must still set each class's properties itself.
        ''' </summary>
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
        
        ''' <summary>
        ''' The one property cReseller lacks; like the other strings, it is omitted from the XML
        ''' when Nothing.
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
    ''' Wraps the caller's reference as a single info string, so the XML nests it as referentie,
    ''' then info.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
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
    ''' Wraps one sessionkey string in its own sessie element, which is left out when Nothing, so a
    ''' request can go without any session block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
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
    ''' Outcome of the login. Code 0 means the call was accepted; any other code comes with melding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' A Short, so codes run from -32768 to 32767. As a value type it always has a value after
        ''' reading, and a reply that lacks the code element leaves it at 0.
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
        
        ''' <summary>
        ''' Stays Nothing when the reply has no melding element, so test it before using it as text.
        ''' </summary>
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
    ''' One news item made of two strings, kop and bericht; ResponseBase.nieuwsberichten holds these
    ''' as nieuwsbericht items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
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
    ''' Every request carries the client block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpvragenBetrouwbaarheidTellerstandRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpvragenTellerstandOverzichtRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NavraagRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistrerenTellerstandRequest))>  _
    Public Class RequestBase
        
        ''' <summary>
        ''' The single member every request inherits. The four subclasses named in the XmlInclude
        ''' list can be serialized through a RequestBase-typed member, while an unlisted subclass
        ''' there makes XmlSerializer throw an InvalidOperationException.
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
    ''' Every reply carries the client block, the login result and the news messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpvragenBetrouwbaarheidTellerstandResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OpvragenTellerstandOverzichtResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistrerenTellerstandResponse))>  _
    Public Class ResponseBase
        
        ''' <summary>
        ''' Inherited by the three replies in the XmlInclude list. NavraagRequest has no reply type
        ''' of its own; the Navragen completion args below return these same replies instead.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set
                Me.clientField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Can be Nothing when the reply has no loginresult element, so check it before reading
        ''' code or melding.
        ''' </summary>
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set
                Me.loginresultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a nieuwsberichten wrapper with one nieuwsbericht child per item. A Nothing
        ''' array writes no wrapper, and reading a reply without the wrapper leaves the property
        ''' Nothing rather than an empty array.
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
    End Class
    
    ''' <summary>
    ''' One odometer reading of a vehicle, with its unit (K kilometres, M miles).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RegistrerenTellerstandData))>  _
    Public Class TellerstandData
        
        ''' <summary>
        ''' Kept exactly as set; nothing in this class formats or checks the kenteken.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' An Integer, so the largest reading is 2,147,483,647; being a value type it is always
        ''' written, so a reading that was never set goes out as 0.
        ''' </summary>
        Private tellerstandField As Integer
        
        ''' <summary>
        ''' Free text; this class does not reject a value other than the two units named above.
        ''' </summary>
        Private afstandseenheidtellerstandField As String
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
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
    End Class
    
    ''' <summary>
    ''' Asks again for the reply of an earlier transaction, by its transactieid.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class NavraagRequest
        Inherits RequestBase
        
        ''' <summary>
        ''' A Long, like RegistratieTellerstandTransactieData.transactieid, so the id from an
        ''' earlier registration reply copies straight in; left unset, it is sent as 0.
        ''' </summary>
        Private transactieidField As Long
        
        Public Property transactieid() As Long
            Get
                Return Me.transactieidField
            End Get
            Set
                Me.transactieidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Asks by kenteken alone; OpvragenTellerstandOverzichtResponse answers with a kenteken and a
    ''' tellerstanden list of TellerstandData.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class OpvragenTellerstandOverzichtRequest
        Inherits RequestBase
        
        Private kentekenField As String
        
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
    ''' Sends one TellerstandData with kenteken, reading and unit;
    ''' OpvragenBetrouwbaarheidTellerstandResponse answers with a TellerstandData and a Boolean
    ''' betrouwbaar.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class OpvragenBetrouwbaarheidTellerstandRequest
        Inherits RequestBase
        
        ''' <summary>
        ''' Typed as the base TellerstandData, so a RegistrerenTellerstandData instance also fits
        ''' here; the XmlInclude on TellerstandData lets the serializer write it, marked with
        ''' xsi:type.
        ''' </summary>
        Private tellerstanddataField As TellerstandData
        
        Public Property tellerstanddata() As TellerstandData
            Get
                Return Me.tellerstanddataField
            End Get
            Set
                Me.tellerstanddataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The registration as the RDW took it: its id, status, message and time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class RegistratieTellerstandTransactieData
        
        ''' <summary>
        ''' The value NavraagRequest.transactieid takes to ask for this transaction again.
        ''' </summary>
        Private transactieidField As Long
        
        ''' <summary>
        ''' A String, unlike the Short cLoginResult.code, so compare it as text, not numerically.
        ''' </summary>
        Private statuscodeField As String
        
        Private meldingField As String
        
        ''' <summary>
        ''' A Date value type, so a reply without this element leaves Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        Private datumtijdregistratierdwField As Date
        
        Public Property transactieid() As Long
            Get
                Return Me.transactieidField
            End Get
            Set
                Me.transactieidField = value
            End Set
        End Property
        
        Public Property statuscode() As String
            Get
                Return Me.statuscodeField
            End Get
            Set
                Me.statuscodeField = value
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
        
        ''' <summary>
        ''' Written as an xs:dateTime; the Kind of the assigned Date decides whether an offset, a Z
        ''' or nothing is appended.
        ''' </summary>
        Public Property datumtijdregistratierdw() As Date
            Get
                Return Me.datumtijdregistratierdwField
            End Get
            Set
                Me.datumtijdregistratierdwField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to a registration. NavragenRegistrerenTellerstandCompletedEventArgs returns this same
    ''' type, so a first answer and a re-asked one are read the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class RegistrerenTellerstandResponse
        Inherits ResponseBase
        
        ''' <summary>
        ''' Typed as the derived RegistrerenTellerstandData, not the base TellerstandData, so a
        ''' plain TellerstandData instance cannot be assigned here.
        ''' </summary>
        Private tellerstanddataField As RegistrerenTellerstandData
        
        ''' <summary>
        ''' Outcome of the registration; its transactieid is what a later NavraagRequest sends.
        ''' </summary>
        Private transactieField As RegistratieTellerstandTransactieData
        
        Public Property tellerstanddata() As RegistrerenTellerstandData
            Get
                Return Me.tellerstanddataField
            End Get
            Set
                Me.tellerstanddataField = value
            End Set
        End Property
        
        Public Property transactie() As RegistratieTellerstandTransactieData
            Get
                Return Me.transactieField
            End Get
            Set
                Me.transactieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to the overview query and to its navraag, since both completion args below return this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class OpvragenTellerstandOverzichtResponse
        Inherits ResponseBase
        
        Private kentekenField As String
        
        Private tellerstandenField() As TellerstandData
        
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A tellerstanden wrapper with one tellerstand child per reading. An absent wrapper leaves
        ''' Nothing and an empty one gives a zero-length array, so test for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("tellerstand", IsNullable:=false)>  _
        Public Property tellerstanden() As TellerstandData()
            Get
                Return Me.tellerstandenField
            End Get
            Set
                Me.tellerstandenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to the reliability question and to its navraag, since both completion args for that
    ''' question return this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/okr/")>  _
    Public Class OpvragenBetrouwbaarheidTellerstandResponse
        Inherits ResponseBase
        
        Private tellerstanddataField As TellerstandData
        
        ''' <summary>
        ''' A Boolean value type, so a reply that lacks the betrouwbaar element reads as False, the
        ''' same as an explicit False.
        ''' </summary>
        Private betrouwbaarField As Boolean
        
        Public Property tellerstanddata() As TellerstandData
            Get
                Return Me.tellerstanddataField
            End Get
            Set
                Me.tellerstanddataField = value
            End Set
        End Property
        
        Public Property betrouwbaar() As Boolean
            Get
                Return Me.betrouwbaarField
            End Get
            Set
                Me.betrouwbaarField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data of an asynchronous registration: the base class keeps the error, cancel flag
    ''' and user state, and results keeps what the call returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrerenTellerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RegistrerenTellerstandResponse
            Get
                ' Throws before results is touched: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The reply sits in slot 0. An empty array raises IndexOutOfRangeException, an
                ' object of another type raises InvalidCastException, and a Nothing entry comes
                ' back as Nothing.
                Return CType(Me.results(0),RegistrerenTellerstandResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as RegistrerenTellerstandCompletedEventArgs, and Result returns the same reply
    ''' type, so handling of Result can be shared between a registration and its navraag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NavragenRegistrerenTellerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RegistrerenTellerstandResponse
            Get
                ' Same error and cancel checks as every Result in this file, so read Error and
                ' Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RegistrerenTellerstandResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data of the overview query; Result returns OpvragenTellerstandOverzichtResponse
    ''' after the usual error and cancel checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenTellerstandoverzichtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpvragenTellerstandOverzichtResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpvragenTellerstandOverzichtResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Navraag counterpart of the overview completion, returning the same reply type as the direct
    ''' query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NavragenTellerstandoverzichtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpvragenTellerstandOverzichtResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpvragenTellerstandOverzichtResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data of the reliability question; Result gives
    ''' OpvragenBetrouwbaarheidTellerstandResponse after the same checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpvragenbetrouwbaarheidTellerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' results is stored as given, and Result reads it only after the checks pass.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpvragenBetrouwbaarheidTellerstandResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 again holds the reply; the same exceptions apply to an empty array or a
                ' wrongly typed entry.
                Return CType(Me.results(0),OpvragenBetrouwbaarheidTellerstandResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Navraag counterpart of the reliability completion, sharing its reply type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NavragenBetrouwbaarheidTellerstandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpvragenBetrouwbaarheidTellerstandResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpvragenBetrouwbaarheidTellerstandResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the registration completion. Inside the handler, check e.Error and
    ''' e.Cancelled or wrap e.Result in Try, since Result throws in both cases.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub RegistrerenTellerstandCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrerenTellerstandCompletedEventArgs)
    
    ''' <summary>
    ''' The navraag args type differs from the direct one even though Result returns the same reply,
    ''' so one handler method serves both only if its second parameter is of a wider type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub NavragenRegistrerenTellerstandCompletedEventHandler(ByVal sender As Object, ByVal e As NavragenRegistrerenTellerstandCompletedEventArgs)
    
    ''' <summary>
    ''' Overview completion handler; the sender arrives as Object and must be cast to reach the
    ''' caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenTellerstandoverzichtCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenTellerstandoverzichtCompletedEventArgs)
    
    ''' <summary>
    ''' A separate type from the direct overview handler above, though both lead to
    ''' OpvragenTellerstandOverzichtResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub NavragenTellerstandoverzichtCompletedEventHandler(ByVal sender As Object, ByVal e As NavragenTellerstandoverzichtCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the reliability completion; Result on its args yields
    ''' OpvragenBetrouwbaarheidTellerstandResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenbetrouwbaarheidTellerstandCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenbetrouwbaarheidTellerstandCompletedEventArgs)
    
    ''' <summary>
    ''' Navraag form of the reliability handler, bound separately from the direct one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub NavragenBetrouwbaarheidTellerstandCompletedEventHandler(ByVal sender As Object, ByVal e As NavragenBetrouwbaarheidTellerstandCompletedEventArgs)
    
End Namespace
