' Declares the XML message classes of a SOAP service, all in one XML type namespace, and the
' argument classes that report results of asynchronous calls. Request classes (cOREH_XMLIn...)
' pair a client with either a vehicle and a koper or a transactieopvraging. Response classes
' (cOREH_XMLOut...) carry client, loginresult, a nieuwsberichten array, voertuig, transactie and
' koper. cOREH_XMLOutVersturenV2 differs from cOREH_XMLOutVersturen only in its vehicle type, and
' cVoertuigInputV2 differs from cVoertuigInput in its counter members. Each ...CompletedEventArgs
' class keeps the raw results array of one call and returns its first element, typed, through
' Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.oreh
    
    ''' <summary>
    ''' XmlType places cKoper in the service's XML type namespace. XmlSerializer writes each public
    ''' read/write property as a child element with exactly the property's name, so renaming a
    ''' property changes the XML that is sent and expected. cKoper is the koper member of request
    ''' and response classes alike, so a change here alters both directions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cKoper
        
        ''' <summary>
        ''' Reference-typed fields such as this start as Nothing. XmlSerializer writes no element
        ''' for a Nothing string, and an element missing from incoming XML leaves the field Nothing.
        ''' </summary>
        Private landcodeField As String
        
        Private legitimatiesoortcodeField As String
        
        Private legitimatielandcodeField As String
        
        Private legitimatienummerField As String
        
        ''' <summary>
        ''' Date is a value type with no matching Specified member, so this value is written on
        ''' every send. Left unset, it goes out as DateTime.MinValue (0001-01-01T00:00:00) rather
        ''' than being omitted.
        ''' </summary>
        Private legitimatiedatumField As Date
        
        Private legitimatieplaatsField As String
        
        Private voorlettersField As String
        
        Private voornaamField As String
        
        Private tussenvoegselsField As String
        
        Private achternaamField As String
        
        ''' <summary>
        ''' Like legitimatiedatumField, this is always serialized; an unset value is
        ''' DateTime.MinValue, not an absent element.
        ''' </summary>
        Private geboortedatumField As Date
        
        Private straatField As String
        
        ''' <summary>
        ''' As an Integer it is always written, and an unset value goes out as 0.
        ''' huisnummertoevoeging is a separate string element and is omitted when Nothing.
        ''' </summary>
        Private huisnummerField As Integer
        
        Private huisnummertoevoegingField As String
        
        Private postcodeField As String
        
        Private woonplaatsField As String
        
        Private bedrijfsnaamField As String
        
        Private telefoonnummerField As String
        
        Private emailadresField As String
        
        '''<remarks/>
        Public Property landcode() As String
            Get
                ' Plain pass-through accessor with no trimming or validation, so any string the
                ' caller sets, including Nothing, reaches the serializer unchanged.
                Return Me.landcodeField
            End Get
            Set
                Me.landcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property legitimatiesoortcode() As String
            Get
                Return Me.legitimatiesoortcodeField
            End Get
            Set
                Me.legitimatiesoortcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property legitimatielandcode() As String
            Get
                Return Me.legitimatielandcodeField
            End Get
            Set
                Me.legitimatielandcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property legitimatienummer() As String
            Get
                Return Me.legitimatienummerField
            End Get
            Set
                Me.legitimatienummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property legitimatiedatum() As Date
            Get
                ' If incoming XML has no legitimatiedatum element, this returns DateTime.MinValue,
                ' which cannot be told apart from a minimum date that was actually sent.
                Return Me.legitimatiedatumField
            End Get
            Set
                ' XmlSerializer writes a DateTime according to its Kind: Utc gets a Z suffix,
                ' Local gets the local offset and Unspecified gets no zone. The Kind of the
                ' assigned value therefore shapes what the receiver sees.
                Me.legitimatiedatumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property legitimatieplaats() As String
            Get
                Return Me.legitimatieplaatsField
            End Get
            Set
                Me.legitimatieplaatsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voorletters() As String
            Get
                Return Me.voorlettersField
            End Get
            Set
                Me.voorlettersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voornaam() As String
            Get
                Return Me.voornaamField
            End Get
            Set
                Me.voornaamField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tussenvoegsels() As String
            Get
                Return Me.tussenvoegselsField
            End Get
            Set
                Me.tussenvoegselsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property achternaam() As String
            Get
                Return Me.achternaamField
            End Get
            Set
                Me.achternaamField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property geboortedatum() As Date
            Get
                ' Same read rule as legitimatiedatum: an absent element leaves DateTime.MinValue
                ' here after deserialization.
                Return Me.geboortedatumField
            End Get
            Set
                Me.geboortedatumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property straat() As String
            Get
                Return Me.straatField
            End Get
            Set
                Me.straatField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property huisnummer() As Integer
            Get
                ' Reads 0 both when the element carried 0 and when it was absent from incoming
                ' XML.
                Return Me.huisnummerField
            End Get
            Set
                ' No range check: zero and negative numbers are stored and serialized as given.
                Me.huisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property huisnummertoevoeging() As String
            Get
                Return Me.huisnummertoevoegingField
            End Get
            Set
                Me.huisnummertoevoegingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property woonplaats() As String
            Get
                Return Me.woonplaatsField
            End Get
            Set
                Me.woonplaatsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bedrijfsnaam() As String
            Get
                Return Me.bedrijfsnaamField
            End Get
            Set
                Me.bedrijfsnaamField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property telefoonnummer() As String
            Get
                Return Me.telefoonnummerField
            End Get
            Set
                Me.telefoonnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property emailadres() As String
            Get
                Return Me.emailadresField
            End Get
            Set
                ' Nothing in this class checks the length or format of emailadres or of any other
                ' text member before it is serialized.
                Me.emailadresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLOutVersturenV2
        
        ''' <summary>
        ''' Holds the same six members as cOREH_XMLOutVersturen, except that voertuig is a
        ''' cVoertuigOutputV2. Code reading either response must be written against the matching
        ''' class, because the two are not interchangeable.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Array field. When it is Nothing, no nieuwsberichten wrapper element is written. An array
        ''' is written as that wrapper holding one nieuwsbericht element per entry.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigOutputV2
        
        Private transactieField As cTransactieOutput
        
        Private koperField As cKoper
        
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
                ' Returns the stored array itself, so changes a caller makes to its entries are
                ' seen through this message.
                Return Me.nieuwsberichtenField
            End Get
            Set
                ' Because of the XmlArrayItem attribute with IsNullable false, a Nothing entry in
                ' the assigned array is skipped on serialization rather than written as a nil
                ' element.
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voertuig() As cVoertuigOutputV2
            Get
                ' Deserialization fills this only when the response contains a voertuig element;
                ' otherwise it stays Nothing, so check it before reading vehicle members.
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
        
        '''<remarks/>
        Public Property koper() As cKoper
            Get
                ' Reuses cKoper, the same type that is sent in cOREH_XMLInVersturenV2, so koper
                ' data comes back in the shape in which the request sent it.
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cVoertuigInputV2
        
        ''' <summary>
        ''' Matches cVoertuigInput except that kilometerstand is replaced by three members:
        ''' statuscodetellerstand, tellerstand and afstandseenheidtellerstand. Moving a caller from
        ''' one class to the other means mapping that value by hand.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private duplicaatcodeField As String
        
        Private merkField As String
        
        Private modeltypeField As String
        
        ''' <summary>
        ''' Integer and Double fields are always serialized: an unset massaledig or brutobpm goes
        ''' out as 0, never as a missing element.
        ''' </summary>
        Private massaledigField As Integer
        
        Private brutobpmField As Double
        
        ''' <summary>
        ''' A Boolean is always written as true or false, and false is also what an unset field
        ''' sends.
        ''' </summary>
        Private inclusiefuitvoerkentekenField As Boolean
        
        Private statuscodetellerstandField As String
        
        ''' <summary>
        ''' tellerstand is always sent (0 if unset), even when statuscodetellerstand or
        ''' afstandseenheidtellerstand are Nothing and therefore left out.
        ''' </summary>
        Private tellerstandField As Integer
        
        Private afstandseenheidtellerstandField As String
        
        Private gaiknr1Field As String
        
        Private gaiknr2Field As String
        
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
        Public Property merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brutobpm() As Double
            Get
                Return Me.brutobpmField
            End Get
            Set
                ' XmlSerializer formats a Double with the invariant culture, so the decimal
                ' separator in the XML is a period whatever the thread's culture.
                Me.brutobpmField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inclusiefuitvoerkenteken() As Boolean
            Get
                Return Me.inclusiefuitvoerkentekenField
            End Get
            Set
                Me.inclusiefuitvoerkentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statuscodetellerstand() As String
            Get
                Return Me.statuscodetellerstandField
            End Get
            Set
                Me.statuscodetellerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tellerstand() As Integer
            Get
                Return Me.tellerstandField
            End Get
            Set
                ' No range check: any Integer, including a negative one, is stored and serialized
                ' as given.
                Me.tellerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property afstandseenheidtellerstand() As String
            Get
                Return Me.afstandseenheidtellerstandField
            End Get
            Set
                Me.afstandseenheidtellerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gaiknr1() As String
            Get
                Return Me.gaiknr1Field
            End Get
            Set
                Me.gaiknr1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gaiknr2() As String
            Get
                Return Me.gaiknr2Field
            End Get
            Set
                ' gaiknr1 and gaiknr2 are independent strings; either one can be Nothing and is
                ' then left out of the XML.
                Me.gaiknr2Field = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLInVersturenV2
        
        ''' <summary>
        ''' Request message pairing client, a cVoertuigInputV2 and a cKoper. Any of the three left
        ''' Nothing is simply missing from the serialized request; nothing here requires them to be
        ''' set.
        ''' </summary>
        Private clientField As cClient
        
        Private voertuigField As cVoertuigInputV2
        
        Private koperField As cKoper
        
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
        Public Property voertuig() As cVoertuigInputV2
            Get
                Return Me.voertuigField
            End Get
            Set
                ' Accepts only the V2 vehicle type; a cVoertuigInput cannot be assigned here.
                Me.voertuigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property koper() As cKoper
            Get
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLOutOpvragen
        
        ''' <summary>
        ''' Has exactly the same member names and types as cOREH_XMLOutVersturen, yet it is a
        ''' separate class. Values cannot be assigned from one to the other without copying member
        ''' by member.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigOutput
        
        Private transactieField As cTransactieOutput
        
        Private koperField As cKoper
        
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
                ' Returns Nothing when the response had no nieuwsberichten element, so check it
                ' before looping over it.
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voertuig() As cVoertuigOutput
            Get
                ' Typed as cVoertuigOutput, the non-V2 vehicle output, unlike
                ' cOREH_XMLOutVersturenV2.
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
        
        '''<remarks/>
        Public Property koper() As cKoper
            Get
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cVoertuigOutput
        
        ''' <summary>
        ''' Response-side vehicle. Compared with cVoertuigInput it adds chassisnummer and
        ''' uitvoerkenteken and has no kilometerstand or gaiknr members.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private duplicaatcodeField As String
        
        Private merkField As String
        
        Private chassisnummerField As String
        
        Private modeltypeField As String
        
        Private massaledigField As Integer
        
        Private brutobpmField As Double
        
        ''' <summary>
        ''' inclusiefuitvoerkenteken is always present in the XML, while uitvoerkenteken below is
        ''' omitted when Nothing. Nothing in this class keeps the two consistent.
        ''' </summary>
        Private inclusiefuitvoerkentekenField As Boolean
        
        Private uitvoerkentekenField As String
        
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
        Public Property merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property chassisnummer() As String
            Get
                ' Filled only from response XML in practice; a Nothing value means the element was
                ' absent.
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brutobpm() As Double
            Get
                Return Me.brutobpmField
            End Get
            Set
                Me.brutobpmField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inclusiefuitvoerkenteken() As Boolean
            Get
                Return Me.inclusiefuitvoerkentekenField
            End Get
            Set
                Me.inclusiefuitvoerkentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property uitvoerkenteken() As String
            Get
                Return Me.uitvoerkentekenField
            End Get
            Set
                Me.uitvoerkentekenField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cTransOpvraging
        
        ''' <summary>
        ''' Carries two strings, referentieidhen and kenteken, as the query part of
        ''' cOREH_XMLInOpvragen. Either may be Nothing and is then not sent.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLInOpvragen
        
        ''' <summary>
        ''' Request for Opvragen: it holds only client and transactieopvraging, with no vehicle or
        ''' koper.
        ''' </summary>
        Private clientField As cClient
        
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
                ' Returns Nothing until a cTransOpvraging is assigned, and a request sent in that
                ' state carries no transactieopvraging element.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cOREH_XMLOutVersturen
        
        ''' <summary>
        ''' Response type that VersturenCompletedEventArgs.Result returns. It has the same six
        ''' members as cOREH_XMLOutOpvragen.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigOutput
        
        Private transactieField As cTransactieOutput
        
        Private koperField As cKoper
        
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
                ' May be Nothing after deserialization when the nieuwsberichten element was
                ' absent, as in the other response classes.
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voertuig() As cVoertuigOutput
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
        
        '''<remarks/>
        Public Property koper() As cKoper
            Get
                ' Shares the cKoper type with every other class in this file that carries a koper.
                Return Me.koperField
            End Get
            Set
                Me.koperField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cVoertuigInput
        
        ''' <summary>
        ''' Same members as cVoertuigInputV2 up to inclusiefuitvoerkenteken, then a single Integer
        ''' kilometerstand before the gaiknr strings.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private duplicaatcodeField As String
        
        Private merkField As String
        
        Private modeltypeField As String
        
        Private massaledigField As Integer
        
        Private brutobpmField As Double
        
        Private inclusiefuitvoerkentekenField As Boolean
        
        ''' <summary>
        ''' Always serialized as an Integer, which is 0 if not set; unlike the string members, it
        ''' cannot be omitted.
        ''' </summary>
        Private kilometerstandField As Integer
        
        Private gaiknr1Field As String
        
        Private gaiknr2Field As String
        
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
        Public Property merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property modeltype() As String
            Get
                Return Me.modeltypeField
            End Get
            Set
                Me.modeltypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brutobpm() As Double
            Get
                Return Me.brutobpmField
            End Get
            Set
                Me.brutobpmField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inclusiefuitvoerkenteken() As Boolean
            Get
                Return Me.inclusiefuitvoerkentekenField
            End Get
            Set
                Me.inclusiefuitvoerkentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kilometerstand() As Integer
            Get
                ' Plain accessor: no unit or range is enforced on kilometerstand.
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gaiknr1() As String
            Get
                Return Me.gaiknr1Field
            End Get
            Set
                Me.gaiknr1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gaiknr2() As String
            Get
                Return Me.gaiknr2Field
            End Get
            Set
                Me.gaiknr2Field = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cClientReferentie
        
        ''' <summary>
        ''' Wraps a single info string; when info is Nothing, the element is serialized with no
        ''' children.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cSessie
        
        ''' <summary>
        ''' Holds only sessionkey, a plain string that is serialized as element text when set and
        ''' omitted when Nothing.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/oreh/")>  _
    Public Class cEindgebruiker
        
        ''' <summary>
        ''' Four string members, each omitted from the XML when Nothing and otherwise sent as
        ''' element text exactly as set.
        ''' </summary>
        Private klantnummerField As String
        
        Private inlognaamField As String
        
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
                ' Stored exactly as given, with no transformation; whatever string is set is what
                ' the serializer writes.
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

    ''' <summary>
    ''' Completion arguments for the asynchronous Versturen call. The base class keeps the error,
    ''' cancellation flag and user state, and this class adds typed access to the returned message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VersturenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values of the call; element 0 is the method's return value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly creates these arguments, normally from an
        ''' InvokeCompletedEventArgs inside a completion callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cOREH_XMLOutVersturen
            Get
                ' Throws before the results array is touched: a TargetInvocationException wrapping
                ' the error if the call failed, or an InvalidOperationException if it was
                ' cancelled.
                Me.RaiseExceptionIfNecessary()
                ' Reached only after a successful call. CType turns element 0 back into the
                ' response type and throws InvalidCastException if it holds another type.
                Return CType(Me.results(0), cOREH_XMLOutVersturen)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class OpvragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Results of an asynchronous Opvragen call, kept exactly as the base protocol delivered
        ''' them.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cOREH_XMLOutOpvragen
            Get
                ' Same guard as in VersturenCompletedEventArgs: failure or cancellation surfaces
                ' here as an exception, so a completion handler should check Error and Cancelled
                ' before reading Result.
                Me.RaiseExceptionIfNecessary()
                ' A successful Opvragen result is read as cOREH_XMLOutOpvragen from the first
                ' slot.
                Return CType(Me.results(0), cOREH_XMLOutOpvragen)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class VersturenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw results of the V2 send call; only index 0 is read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cOREH_XMLOutVersturenV2
            Get
                ' Reading Result on a failed or cancelled V2 call throws instead of returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary()
                ' Casts to cOREH_XMLOutVersturenV2, whose voertuig is the V2 output vehicle.
                Return CType(Me.results(0), cOREH_XMLOutVersturenV2)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class OpvragenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Results array of the V2 query call, stored by reference as received.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cOREH_XMLOutOpvragenV2
            Get
                ' Guard against reading results of a failed or cancelled call.
                Me.RaiseExceptionIfNecessary()
                ' Casts to cOREH_XMLOutOpvragenV2, the V2 query response.
                Return CType(Me.results(0), cOREH_XMLOutOpvragenV2)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UpdateTransactieMetWOKStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Results of UpdateTransactieMetWOKStatus; element 0 holds its return value.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cTransactieOuputBijWOKStatus
            Get
                ' Throws on error or cancellation, like the other Result properties.
                Me.RaiseExceptionIfNecessary()
                ' Returns a cTransactieOuputBijWOKStatus, with the type name spelled as declared.
                Return CType(Me.results(0), cTransactieOuputBijWOKStatus)
            End Get
        End Property
    End Class
End Namespace
