' Defines the XML data classes and a SOAP client for two services. The classes in the rv namespace
' are plain property bags that XmlSerializer turns into, and reads back from, elements in one XML
' type namespace. A request nests a cClient, which holds authentication, session and reference
' objects, under an input root. Reply roots such as cRV_XMLOutOpvragen and cRV_XMLOutVersturen
' carry a cClient again, alongside a login result, messages, a transaction status, cTechGeg and
' cRoetmeet data. wsTVI in the tvi namespace sends a cTVI_XMLIn either synchronously through
' Invoke or asynchronously through InvokeAsync. The async path raises a Completed event whose
' Result casts element 0 of the returned object array. Option Strict Off allows implicit narrowing
' and late binding here, although every cast shown uses CType explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.rv
    
    ''' <summary>
    ''' XmlType puts cClient and the other data classes into one XML namespace; if that namespace
    ''' does not match the service's, the serializer ignores the elements and the properties stay
    ''' Nothing. Serializable enables runtime serialization of the private fields,
    ''' DebuggerStepThrough makes the debugger skip the accessors, and ComVisible false hides the
    ''' type from COM.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cClient
        
        ''' <summary>
        ''' When this is Nothing, XmlSerializer leaves the authenticatie element out of the XML
        ''' entirely rather than writing an empty one.
        ''' </summary>
        Private authenticatieField As cAuthenticatie
        
        ''' <summary>
        ''' Nothing in cClient makes sessie and authenticatie exclusive: both can be set, and both
        ''' are then written.
        ''' </summary>
        Private sessieField As cSessie
        
        ''' <summary>
        ''' The reply roots also hold a cClient, so this reference type can appear in both the
        ''' outgoing and the incoming XML.
        ''' </summary>
        Private referentieField As cClientReferentie
        
        '''<remarks/>
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set
                ' Each setter keeps the reference it is given, without copying, so later changes
                ' to the assigned object still show when this cClient is serialized.
                Me.authenticatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sessie() As cSessie
            Get
                Return Me.sessieField
            End Get
            Set
                Me.sessieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property referentie() As cClientReferentie
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cAuthenticatie
        
        ''' <summary>
        ''' cAuthenticatie can carry a nested reseller, a nested eindgebruiker and its own flat
        ''' login strings all at once; this code does not choose between them.
        ''' </summary>
        Private resellerField As cReseller
        
        Private eindgebruikerField As cEindgebruiker
        
        ''' <summary>
        ''' The strings here are written verbatim as element text; Nothing omits the element, while
        ''' an empty string writes an empty element.
        ''' </summary>
        Private extranetnummerField As String
        
        Private inlognaamField As String
        
        ''' <summary>
        ''' Held in memory and serialized as plain text, exactly as it was assigned.
        ''' </summary>
        Private wachtwoordField As String
        
        ''' <summary>
        ''' cEindgebruiker has a member with the same name; the two are separate fields and are
        ''' never kept in sync.
        ''' </summary>
        Private easykeycodeField As String
        
        '''<remarks/>
        Public Property reseller() As cReseller
            Get
                Return Me.resellerField
            End Get
            Set
                Me.resellerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eindgebruiker() As cEindgebruiker
            Get
                Return Me.eindgebruikerField
            End Get
            Set
                Me.eindgebruikerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property extranetnummer() As String
            Get
                Return Me.extranetnummerField
            End Get
            Set
                Me.extranetnummerField = value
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
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cReseller
        
        ''' <summary>
        ''' XmlSerializer writes public properties in declaration order, so reordering the
        ''' properties of this or any other data class changes the element order the service
        ''' receives.
        ''' </summary>
        Private klantnummerField As String
        
        Private inlognaamField As String
        
        Private wachtwoordField As String
        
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
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cEindgebruiker
        
        ''' <summary>
        ''' This class has the same three strings as cReseller plus easykeycode, but the two share
        ''' no base type, so an instance of one cannot be passed where the other is expected.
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
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cRV_XMLOutOpvragen
        
        ''' <summary>
        ''' OpvragenCompletedEventArgs.Result casts its reply to this type; cRV_XMLOutOpvragen
        ''' echoes a cClient and adds the login result, messages, the transaction status, cTechGeg
        ''' data and a roetmeet list.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' XmlSerializer fills this array from a nieuwsberichten wrapper element. When the wrapper
        ''' is absent the field stays Nothing; when the wrapper is present but empty the field is an
        ''' empty array. Callers should therefore test for Nothing before looping.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private transactieField As cTransactieOutput
        
        Private technischegegevensField As cTechGeg
        
        ''' <summary>
        ''' The XmlElement attribute on the property removes the wrapper element. For example, two
        ''' items are written as two sibling roetmeet elements directly under the root, and a reply
        ''' with none leaves this field Nothing.
        ''' </summary>
        Private roetmeetField() As cRoetmeet
        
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
                ' Returns the stored array itself rather than a copy, so a caller that replaces an
                ' item changes this object's data.
                Return Me.nieuwsberichtenField
            End Get
            Set
                Me.nieuwsberichtenField = value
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
        Public Property technischegegevens() As cTechGeg
            Get
                Return Me.technischegegevensField
            End Get
            Set
                Me.technischegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")>  _
        Public Property roetmeet() As cRoetmeet()
            Get
                Return Me.roetmeetField
            End Get
            Set
                Me.roetmeetField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cLoginResult
        
        ''' <summary>
        ''' Because this is a value type, the code element is always written, and a reply that lacks
        ''' it reads as 0. A real code 0 therefore cannot be told apart from a missing one. A value
        ''' outside -32768 to 32767 makes the whole deserialization fail.
        ''' </summary>
        Private codeField As Short
        
        ''' <summary>
        ''' When the reply has no melding element, this field stays Nothing.
        ''' </summary>
        Private meldingField As String
        
        '''<remarks/>
        Public Property code() As Short
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property melding() As String
            Get
                Return Me.meldingField
            End Get
            Set
                Me.meldingField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CNieuwsBericht
        
        ''' <summary>
        ''' On the wire this item's element name is set by the XmlArrayItem attribute on the
        ''' nieuwsberichten properties, not by the class name, so renaming the class leaves the XML
        ''' unchanged.
        ''' </summary>
        Private kopField As String
        
        Private berichtField As String
        
        '''<remarks/>
        Public Property kop() As String
            Get
                Return Me.kopField
            End Get
            Set
                Me.kopField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bericht() As String
            Get
                Return Me.berichtField
            End Get
            Set
                Me.berichtField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cTransactieOutput
        
        ''' <summary>
        ''' The status arrives as text, so comparisons against it are string comparisons; for
        ''' example, "01" and "1" do not match.
        ''' </summary>
        Private statuscodeField As String
        
        Private kortemeldingField As String
        
        Private extrameldingField As String
        
        ''' <summary>
        ''' cTransOpvraging has a String member with the same name, so a value read here can be
        ''' placed there unchanged.
        ''' </summary>
        Private referentieidhenField As String
        
        ''' <summary>
        ''' This is serialized as xs:boolean. A missing element reads as False, which cannot be told
        ''' apart from an explicit false.
        ''' </summary>
        Private isteruggemeldrdwField As Boolean
        
        '''<remarks/>
        Public Property statuscode() As String
            Get
                Return Me.statuscodeField
            End Get
            Set
                Me.statuscodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kortemelding() As String
            Get
                Return Me.kortemeldingField
            End Get
            Set
                Me.kortemeldingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property extramelding() As String
            Get
                Return Me.extrameldingField
            End Get
            Set
                Me.extrameldingField = value
            End Set
        End Property
        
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
        Public Property isteruggemeldrdw() As Boolean
            Get
                Return Me.isteruggemeldrdwField
            End Get
            Set
                Me.isteruggemeldrdwField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class cTechGeg
        
        ''' <summary>
        ''' The same String member name also appears in cVoertuigInput and cTransOpvraging, but no
        ''' shared type links them.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private soortField As String
        
        Private modeltypeField As String
        
        Private chassisnummerField As String
        
        Private plaatschassisnummerField As String
        
        Private brandstofcodeField As String
        
        Private gasinstallatieField As String
        
        Private brandstofcode2Field As String
        
        ''' <summary>
        ''' The counts and wielbasis are Short, while breedte and maxmassa are Integer. A number
        ''' above 32767 in any Short element fails the whole Deserialize call, not just this field.
        ''' </summary>
        Private aantalassenField As Short
        
        Private aantalwielenField As Short
        
        Private aantalcilindersField As Short
        
        Private aantaldeurenField As Short
        
        Private wielbasisField As Short
        
        ''' <summary>
        ''' Integer allows values up to 2147483647; like the other value types, a missing element
        ''' leaves 0.
        ''' </summary>
        Private breedteField As Integer
        
        Private inrichtingField As String
        
        Private maxmassaField As Integer
        
        Private afstandvoorzhartkoppelingField As Short
        
        Private afstandachterzhartkoppelingField As Short
        
        ''' <summary>
        ''' This is Nothing when the reply has no keuring element, so reading keuring.vervaldatumapk
        ''' needs a Nothing check first.
        ''' </summary>
        Private keuringField As cKeuring
        
        Private merkField As String
        
        Private eegvoertuigcategorietoevoegingField As String
        
        ''' <summary>
        ''' Unlike the other aantal members, which are Short, this one is a String, so its text is
        ''' kept as sent and never parsed into a number.
        ''' </summary>
        Private aantalkentekenbewijzenduplicatenField As String
        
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
        Public Property soort() As String
            Get
                Return Me.soortField
            End Get
            Set
                Me.soortField = value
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
        Public Property chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property plaatschassisnummer() As String
            Get
                Return Me.plaatschassisnummerField
            End Get
            Set
                Me.plaatschassisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brandstofcode() As String
            Get
                Return Me.brandstofcodeField
            End Get
            Set
                Me.brandstofcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gasinstallatie() As String
            Get
                Return Me.gasinstallatieField
            End Get
            Set
                Me.gasinstallatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brandstofcode2() As String
            Get
                Return Me.brandstofcode2Field
            End Get
            Set
                Me.brandstofcode2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalassen() As Short
            Get
                Return Me.aantalassenField
            End Get
            Set
                Me.aantalassenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalwielen() As Short
            Get
                Return Me.aantalwielenField
            End Get
            Set
                Me.aantalwielenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalcilinders() As Short
            Get
                Return Me.aantalcilindersField
            End Get
            Set
                Me.aantalcilindersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantaldeuren() As Short
            Get
                Return Me.aantaldeurenField
            End Get
            Set
                Me.aantaldeurenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property wielbasis() As Short
            Get
                Return Me.wielbasisField
            End Get
            Set
                Me.wielbasisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property breedte() As Integer
            Get
                Return Me.breedteField
            End Get
            Set
                Me.breedteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inrichting() As String
            Get
                Return Me.inrichtingField
            End Get
            Set
                Me.inrichtingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maxmassa() As Integer
            Get
                Return Me.maxmassaField
            End Get
            Set
                Me.maxmassaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property afstandvoorzhartkoppeling() As Short
            Get
                Return Me.afstandvoorzhartkoppelingField
            End Get
            Set
                Me.afstandvoorzhartkoppelingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property afstandachterzhartkoppeling() As Short
            Get
                Return Me.afstandachterzhartkoppelingField
            End Get
            Set
                Me.afstandachterzhartkoppelingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property keuring() As cKeuring
            Get
                Return Me.keuringField
            End Get
            Set
                Me.keuringField = value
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
        Public Property eegvoertuigcategorietoevoeging() As String
            Get
                Return Me.eegvoertuigcategorietoevoegingField
            End Get
            Set
                Me.eegvoertuigcategorietoevoegingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalkentekenbewijzenduplicaten() As String
            Get
                Return Me.aantalkentekenbewijzenduplicatenField
            End Get
            Set
                Me.aantalkentekenbewijzenduplicatenField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cKeuring
        
        ''' <summary>
        ''' The date DataType on the property writes only the yyyy-MM-dd part, dropping any time of
        ''' day, and reads a value back at midnight. A missing element leaves Date.MinValue.
        ''' </summary>
        Private vervaldatumapkField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property vervaldatumapk() As Date
            Get
                Return Me.vervaldatumapkField
            End Get
            Set
                Me.vervaldatumapkField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42")>  _
    Public Class cRoetmeet
        
        ''' <summary>
        ''' Each item corresponds to one repeated roetmeet element in the reply; a missing motorcode
        ''' element leaves Nothing.
        ''' </summary>
        Private motorcodeField As String
        
        ''' <summary>
        ''' The Integer members here are value types: they are written even when never set, and a
        ''' missing element reads as 0.
        ''' </summary>
        Private vermogenField As Integer
        
        Private verschilspecField As String
        
        Private plaatscodeField As String
        
        Private olietemperatuurogField As Integer
        
        Private olietemperatuurtestField As Integer
        
        Private toerenstationairogField As Integer
        
        Private toerenstationairbgField As Integer
        
        Private toerenafregelingogField As Integer
        
        Private toerenafregelingbgField As Integer
        
        ''' <summary>
        ''' Single keeps about seven significant digits, so a reply value such as 0.123456789 is
        ''' rounded when read and written back shorter.
        ''' </summary>
        Private roetuitstootField As Single
        
        '''<remarks/>
        Public Property motorcode() As String
            Get
                Return Me.motorcodeField
            End Get
            Set
                Me.motorcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vermogen() As Integer
            Get
                Return Me.vermogenField
            End Get
            Set
                Me.vermogenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property verschilspec() As String
            Get
                Return Me.verschilspecField
            End Get
            Set
                Me.verschilspecField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property plaatscode() As String
            Get
                Return Me.plaatscodeField
            End Get
            Set
                Me.plaatscodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property olietemperatuurog() As Integer
            Get
                Return Me.olietemperatuurogField
            End Get
            Set
                Me.olietemperatuurogField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property olietemperatuurtest() As Integer
            Get
                Return Me.olietemperatuurtestField
            End Get
            Set
                Me.olietemperatuurtestField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toerenstationairog() As Integer
            Get
                Return Me.toerenstationairogField
            End Get
            Set
                Me.toerenstationairogField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toerenstationairbg() As Integer
            Get
                Return Me.toerenstationairbgField
            End Get
            Set
                Me.toerenstationairbgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toerenafregelingog() As Integer
            Get
                Return Me.toerenafregelingogField
            End Get
            Set
                Me.toerenafregelingogField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property toerenafregelingbg() As Integer
            Get
                Return Me.toerenafregelingbgField
            End Get
            Set
                Me.toerenafregelingbgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property roetuitstoot() As Single
            Get
                Return Me.roetuitstootField
            End Get
            Set
                Me.roetuitstootField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cTransOpvraging
        
        ''' <summary>
        ''' Both strings are optional in the XML: Nothing leaves the element out of the request.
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
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cRV_XMLInOpvragen
        
        ''' <summary>
        ''' This input root pairs the shared cClient with one cTransOpvraging; each is omitted from
        ''' the XML when Nothing.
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
                Return Me.transactieopvragingField
            End Get
            Set
                Me.transactieopvragingField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cRV_XMLOutVersturen
        
        ''' <summary>
        ''' This class has the members of cRV_XMLOutOpvragen plus voertuig, which sits between
        ''' nieuwsberichten and transactie. Because element order follows property order, that
        ''' position is part of the XML shape.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigInput
        
        Private transactieField As cTransactieOutput
        
        Private technischegegevensField As cTechGeg
        
        Private roetmeetField() As cRoetmeet
        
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
        
        '''<remarks/>
        Public Property technischegegevens() As cTechGeg
            Get
                Return Me.technischegegevensField
            End Get
            Set
                Me.technischegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")>  _
        Public Property roetmeet() As cRoetmeet()
            Get
                Return Me.roetmeetField
            End Get
            Set
                Me.roetmeetField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cVoertuigInput
        
        ''' <summary>
        ''' cRV_XMLOutVersturen uses this type, and so does cTVI_XMLIn in the tvi namespace, so a
        ''' change here affects both services.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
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
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cClientReferentie
        
        ''' <summary>
        ''' This single string is written as the only child of referentie, or left out when Nothing.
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
    <System.SerializableAttribute(),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")>  _
    Public Class cSessie
        
        ''' <summary>
        ''' The key is carried in cClient.sessie; no code shown here creates, checks or expires it.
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
    <System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Class VersturenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw return values of the completed call; element 0 is the reply object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can build these args. The exception and
        ''' cancelled values go to the base class, which Result consults before it reads results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutVersturen
            Get
                ' Throws TargetInvocationException wrapping the call's error, or
                ' InvalidOperationException if the call was cancelled, so results(0) is read only
                ' after a successful call.
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if element 0 has another type; a Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0),cRV_XMLOutVersturen)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Class OpvragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as in VersturenCompletedEventArgs, but element 0 is read as
        ''' cRV_XMLOutOpvragen.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutOpvragen
            Get
                ' On error or cancellation this throws before the results array is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),cRV_XMLOutOpvragen)
            End Get
        End Property
    End Class
End Namespace

Namespace nl.vwe.diensten.tvi
    
    ''' <summary>
    ''' WebServiceBinding names the binding and namespace that the SOAP methods below belong to.
    ''' XmlInclude adds CVoertuigBase to the types the proxy's serializer knows, so an instance can
    ''' be read or written where the declared type does not name it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsTVISoap", [Namespace]:="http://www.xmlMode.net/tvi/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CVoertuigBase))>  _
    Public Class wsTVI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' This delegate is created on the first async call and reused afterwards. InvokeAsync
        ''' posts it through the synchronization context captured at call time, so on a UI thread
        ''' the completion runs on that thread.
        ''' </summary>
        Private GetTVISimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTVIExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once a caller sets UseDefaultCredentials through this class, or when
        ''' the starting Url is not local. The Url setter clears default credentials only while the
        ''' flag is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This is the default endpoint; callers can replace it through Url before any call is
            ' made.
            Me.Url = "https://xmlmode.vwe.nl/wsTVI/wsTVI.asmx"
            ' For a URL on localhost at port 1024 or above, the current Windows credentials are
            ' switched on by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing property below, which sets the
                ' explicit flag to True. The next line must come after it to mark the choice as
                ' automatic instead.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The built-in default uses https with no port, so Uri reports port 443, which is
                ' below 1024. This branch therefore runs, and the Url setter will later never
                ' clear credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The property uses Shadows rather than Overrides, so code that holds the object as
        ''' SoapHttpClientProtocol sets the base Url and skips the credential logic here.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when moving from a local URL to a non-local
                ' one and nobody set them explicitly. For example, changing localhost:8080 to a
                ' remote host turns them off, while the reverse move leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly, so the explicit flag stays False and a later
                    ' move is handled the same way.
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
                ' Any explicit assignment, even of the current value, stops the Url setter from
                ' changing credentials from now on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetTVISimpleCompleted As GetTVISimpleCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTVIExtendedCompleted As GetTVIExtendedCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/tvi/GetTVISimple", RequestNamespace:="http://www.xmlMode.net/tvi/", ResponseNamespace:="http://www.xmlMode.net/tvi/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTVISimple(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in As cTVI_XMLIn) As <System.Xml.Serialization.XmlElementAttribute("xml_out_simple", IsNullable:=true)> cTVI_Simple_XMLOut
            ' Invoke serializes xml_in as the wrapped request element, posts it, and returns the
            ' response parts. A SOAP fault from the service is thrown here as SoapException.
            Dim results() As Object = Me.Invoke("GetTVISimple", New Object() {xml_in})
            ' Element 0 is the xml_out_simple element. IsNullable lets the reply mark it nil, in
            ' which case this returns Nothing.
            Return CType(results(0),cTVI_Simple_XMLOut)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTVISimpleAsync(ByVal xml_in As cTVI_XMLIn)
            ' Forwards with Nothing as userState, so the Completed event reports a Nothing
            ' UserState.
            Me.GetTVISimpleAsync(xml_in, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTVISimpleAsync(ByVal xml_in As cTVI_XMLIn, ByVal userState As Object)
            ' Lazy creation means this proxy keeps a single delegate for this operation.
            If (Me.GetTVISimpleOperationCompleted Is Nothing) Then
                Me.GetTVISimpleOperationCompleted = AddressOf Me.OnGetTVISimpleOperationCompleted
            End If
            ' Returns immediately; the reply is read on a worker thread and the callback is posted
            ' when the call ends.
            Me.InvokeAsync("GetTVISimple", New Object() {xml_in}, Me.GetTVISimpleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTVISimpleOperationCompleted(ByVal arg As Object)
            ' GetTVISimpleCompletedEvent is the hidden backing field VB declares for the event.
            ' With no handler attached, the outcome is dropped, including any error.
            If (Not (Me.GetTVISimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and userState are all passed on unchanged from
                ' InvokeCompletedEventArgs.
                RaiseEvent GetTVISimpleCompleted(Me, New GetTVISimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.xmlMode.net/tvi/GetTVIExtended", RequestNamespace:="http://www.xmlMode.net/tvi/", ResponseNamespace:="http://www.xmlMode.net/tvi/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTVIExtended(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal xml_in As cTVI_XMLIn) As <System.Xml.Serialization.XmlElementAttribute("xml_out_extended", IsNullable:=true)> cTVI_Extended_XMLOut
            ' Follows the same path as GetTVISimple, with a different SOAP action and reply
            ' element.
            Dim results() As Object = Me.Invoke("GetTVIExtended", New Object() {xml_in})
            ' Element 0 is the xml_out_extended element, or Nothing if the reply marks it nil.
            Return CType(results(0),cTVI_Extended_XMLOut)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTVIExtendedAsync(ByVal xml_in As cTVI_XMLIn)
            ' Forwards with Nothing as userState, just like the Simple overload.
            Me.GetTVIExtendedAsync(xml_in, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTVIExtendedAsync(ByVal xml_in As cTVI_XMLIn, ByVal userState As Object)
            If (Me.GetTVIExtendedOperationCompleted Is Nothing) Then
                Me.GetTVIExtendedOperationCompleted = AddressOf Me.OnGetTVIExtendedOperationCompleted
            End If
            ' Uses its own callback delegate, so Simple and Extended completions raise their own
            ' events.
            Me.InvokeAsync("GetTVIExtended", New Object() {xml_in}, Me.GetTVIExtendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTVIExtendedOperationCompleted(ByVal arg As Object)
            ' With no handler for GetTVIExtendedCompleted attached, the outcome of the call is
            ' discarded.
            If (Not (Me.GetTVIExtendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTVIExtendedCompleted(Me, New GetTVIExtendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The userState must be the same object passed to the Async call, because the base
            ' class uses it to find the pending operation.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as a local service only when its host equals localhost, ignoring case, and
        ''' its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before any Uri parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url throws UriFormatException here, which propagates from
            ' the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cTVI_XMLIn
        
        ''' <summary>
        ''' This is the request body for both GetTVISimple and GetTVIExtended: the shared cClient
        ''' plus a cVoertuigInput carrying kenteken and meldcode.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' Nothing omits the voertuig element, so the request carries only the client part.
        ''' </summary>
        Private voertuigField As cVoertuigInput
        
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
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
    End Class
    
End Namespace
