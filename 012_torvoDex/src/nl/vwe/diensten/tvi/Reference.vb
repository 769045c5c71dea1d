' Holds the XML data shapes used with a web service, plus two event-argument classes that deliver
' the service's asynchronous replies. XmlSerializer maps each public read/write property to a
' child element named after that property, and every type sits in the one namespace given by its
' XmlType attribute. A reply is either cTVI_Simple_XMLOut or cTVI_Extended_XMLOut, and each one
' nests cClient, cLoginResult, an array of CNieuwsBericht, cVoertuigInput and cTransactieOutput.
' Each reply also nests one detail object derived from the empty abstract CVoertuigBase. Every
' property is a plain field-backed accessor with no checks or side effects. The completed-event
' classes return the first element of a result array, after first rethrowing any stored error or
' cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.vwe.diensten.tvi
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cClient
        
        ''' <summary>
        ''' cClient bundles three independent sub-objects, and each reference may be Nothing.
        ''' XmlSerializer leaves out the element for a Nothing reference rather than writing an
        ''' empty one, so code reading a deserialized cClient must test each sub-object before using
        ''' it.
        ''' </summary>
        Private authenticatieField As cAuthenticatie
        
        ''' <summary>
        ''' sessie wraps a single sessionkey string. No property here links it to the authenticatie
        ''' values or checks the two against each other.
        ''' </summary>
        Private sessieField As cSessie
        
        ''' <summary>
        ''' Because cClientReferentie is a class rather than a String, its value is nested in the
        ''' XML as a referentie element containing an info element. Turning this into a plain String
        ''' property would change the XML shape that the other side parses.
        ''' </summary>
        Private referentieField As cClientReferentie
        
        '''<remarks/>
        Public Property authenticatie() As cAuthenticatie
            Get
                ' Returns the stored reference itself, so changes made through the returned object
                ' are visible through this cClient as well.
                Return Me.authenticatieField
            End Get
            Set
                ' Stores whatever reference is assigned, Nothing included, with no validation. The
                ' same pattern holds for every setter in this file.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cAuthenticatie
        
        ''' <summary>
        ''' cAuthenticatie carries several credential sets side by side: a nested reseller, a nested
        ''' eindgebruiker, and four flat strings. Nothing here requires or forbids any combination,
        ''' so every mix serializes, including all members left Nothing. Only the members that are
        ''' not Nothing appear as elements.
        ''' </summary>
        Private resellerField As cReseller
        
        Private eindgebruikerField As cEindgebruiker
        
        ''' <summary>
        ''' extranetnummer is a String, so leading zeros and non-digit characters survive a round
        ''' trip unchanged. For example, "00123" is written and read back as "00123", not as 123.
        ''' </summary>
        Private extranetnummerField As String
        
        Private inlognaamField As String
        
        ''' <summary>
        ''' The class applies no transformation to wachtwoord, so the exact string assigned is the
        ''' text that appears in the XML element.
        ''' </summary>
        Private wachtwoordField As String
        
        ''' <summary>
        ''' cEindgebruiker also has an easykeycode property, but the two are separate fields, and
        ''' setting one leaves the other untouched.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cReseller
        
        ''' <summary>
        ''' cReseller shares the inlognaam and wachtwoord property names with cAuthenticatie and
        ''' cEindgebruiker, but each class keeps its own fields. In the XML, the values are told
        ''' apart only by their parent element: reseller, eindgebruiker or authenticatie.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cTVI_Extended_XMLOut
        
        ''' <summary>
        ''' cTVI_Extended_XMLOut declares its first five members with the same names, types and
        ''' order as cTVI_Simple_XMLOut. No common base type or interface links the two reply
        ''' classes, so code that reads client, loginresult or transactie must be written once for
        ''' each reply type.
        ''' </summary>
        Private clientField As cClient
        
        ''' <summary>
        ''' cLoginResult is kept as a separate object, so a reply can carry a loginresult whether or
        ''' not the vehicle members are filled. Nothing in this class ties the two together.
        ''' </summary>
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' Because of the XmlArrayItem attribute on the property, this array is written as a
        ''' nieuwsberichten wrapper holding one nieuwsbericht child per entry; an array of two items
        ''' gives a wrapper with two children. A Nothing array leaves out the wrapper entirely,
        ''' while a zero-length array writes an empty wrapper.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        ''' <summary>
        ''' voertuig reuses cVoertuigInput, which holds only the kenteken and meldcode strings. The
        ''' detailed fields live in the separate voertuigextended member, and the two objects share
        ''' no values.
        ''' </summary>
        Private voertuigField As cVoertuigInput
        
        ''' <summary>
        ''' cTransactieOutput keeps statuscode as a String, so comparisons against it are textual:
        ''' "0" and "00" count as different values.
        ''' </summary>
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' voertuigextended is declared as the concrete subclass rather than CVoertuigBase, so the
        ''' serializer writes it without an xsi:type marker. The XmlInclude list on CVoertuigBase
        ''' comes into play only for values whose declared type is the base class.
        ''' </summary>
        Private voertuigextendedField As cVoertuigTVIExtendedOutput
        
        '''<remarks/>
        Public Property client() As cClient
            Get
                ' Returns the shared cClient reference; the simple reply's client property behaves
                ' the same way.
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
        Public Property voertuigextended() As cVoertuigTVIExtendedOutput
            Get
                Return Me.voertuigextendedField
            End Get
            Set
                Me.voertuigextendedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cLoginResult
        
        ''' <summary>
        ''' code is a Short, so the XML text must parse as a whole number from -32768 to 32767. A
        ''' value such as 40000 makes deserialization throw instead of wrapping around. If the
        ''' element is absent, code stays 0, which cannot be told apart from an explicit 0.
        ''' </summary>
        Private codeField As Short
        
        ''' <summary>
        ''' melding is a String, so when it is left Nothing the element is omitted. An empty string,
        ''' by contrast, still writes an empty melding element.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class CNieuwsBericht
        
        ''' <summary>
        ''' CNieuwsBericht appears in both reply classes only as an array item. There it is written
        ''' under the element name nieuwsbericht taken from the XmlArrayItem attribute, not under
        ''' its class name.
        ''' </summary>
        Private kopField As String
        
        ''' <summary>
        ''' Like kop, bericht is an independent string; neither is required by this class, and one
        ''' can be set without the other.
        ''' </summary>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cVoertuigInput
        
        ''' <summary>
        ''' cVoertuigInput holds two strings, and this class treats both as optional. A kenteken or
        ''' meldcode left Nothing is simply not written.
        ''' </summary>
        Private kentekenField As String
        
        ''' <summary>
        ''' A meldcode property also exists on both detail classes, but those are separate fields. A
        ''' value set here is not copied into voertuigextended or voertuigsimple.
        ''' </summary>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cTransactieOutput
        
        ''' <summary>
        ''' All four members of cTransactieOutput are strings. A reply missing one of these elements
        ''' leaves that property as Nothing, not as an empty string.
        ''' </summary>
        Private statuscodeField As String
        
        Private kortemeldingField As String
        
        Private extrameldingField As String
        
        ''' <summary>
        ''' referentieidhen is read back exactly as written, with no parsing or trimming applied by
        ''' this class.
        ''' </summary>
        Private referentieidhenField As String
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cVoertuigTVIExtendedOutput
        Inherits CVoertuigBase
        
        ''' <summary>
        ''' cVoertuigTVIExtendedOutput has 27 fields, a superset of the 17 in
        ''' cVoertuigTVISimpleOutput, with matching names and types. The shared members are declared
        ''' in both classes rather than in CVoertuigBase, so changing the name or type of one must
        ''' be repeated in the other to keep the two XML shapes aligned.
        ''' </summary>
        Private merkField As String
        
        Private modeltypeField As String
        
        Private inrichtingField As String
        
        Private chassisnummerField As String
        
        Private meldcodeField As String
        
        Private kleurField As String
        
        Private brandstofField As String
        
        Private motorcodeField As String
        
        ''' <summary>
        ''' The Integer fields are value types with no matching Specified flag, so the serializer
        ''' always writes them, even when they were never set. A reply missing the element leaves
        ''' the value at 0; for example, an absent aantaldeuren reads as 0, just like an explicit 0.
        ''' </summary>
        Private aantalcilindersField As Integer
        
        Private aantaldeurenField As Integer
        
        Private cilinderinhoudField As Integer
        
        Private vermogenField As Integer
        
        Private massaledigField As Integer
        
        Private laadvermogenField As Integer
        
        Private maxmassaField As Integer
        
        ''' <summary>
        ''' byzonderheden is written as a byzonderheden wrapper with one byzonderheid child per
        ''' string, so three strings produce three children. A Nothing array omits the wrapper, and
        ''' an empty array writes an empty one.
        ''' </summary>
        Private byzonderhedenField() As String
        
        Private emissiecodeField As String
        
        ''' <summary>
        ''' aantalwielen follows the same always-written rule as the other Integer fields: leaving
        ''' it unset sends 0.
        ''' </summary>
        Private aantalwielenField As Integer
        
        Private wielbasisField As Integer
        
        Private aantalassenField As Integer
        
        Private voorasdrukField As Integer
        
        Private achterasdrukField As Integer
        
        ''' <summary>
        ''' Date fields are also always written, since they have no Specified companion. With no
        ''' DataType given, they use the xs:dateTime form, time part included. An unset date goes
        ''' out as Date's default value, and a receiver cannot tell that apart from a real value.
        ''' </summary>
        Private datumeerstetoelatinginternationaalField As Date
        
        Private datumeerstetoelatingnationaalField As Date
        
        ''' <summary>
        ''' datumdeeltwee follows the same default rule as the other three Date fields. A reply
        ''' lacking the element leaves it at Date's default value.
        ''' </summary>
        Private datumdeeltweeField As Date
        
        Private apkvervaldatumField As Date
        
        ''' <summary>
        ''' brutobpm is an Integer, so the XML value must fit in the 32-bit signed range, or
        ''' deserialization throws.
        ''' </summary>
        Private brutobpmField As Integer
        
        '''<remarks/>
        Public Property merk() As String
            Get
                ' Each getter in this class returns its field directly; no value is computed or
                ' formatted here.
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
        Public Property inrichting() As String
            Get
                Return Me.inrichtingField
            End Get
            Set
                Me.inrichtingField = value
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
        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kleur() As String
            Get
                Return Me.kleurField
            End Get
            Set
                Me.kleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brandstof() As String
            Get
                Return Me.brandstofField
            End Get
            Set
                Me.brandstofField = value
            End Set
        End Property
        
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
        Public Property aantalcilinders() As Integer
            Get
                Return Me.aantalcilindersField
            End Get
            Set
                Me.aantalcilindersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantaldeuren() As Integer
            Get
                Return Me.aantaldeurenField
            End Get
            Set
                Me.aantaldeurenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cilinderinhoud() As Integer
            Get
                Return Me.cilinderinhoudField
            End Get
            Set
                Me.cilinderinhoudField = value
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
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laadvermogen() As Integer
            Get
                Return Me.laadvermogenField
            End Get
            Set
                Me.laadvermogenField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("byzonderheid")>  _
        Public Property byzonderheden() As String()
            Get
                Return Me.byzonderhedenField
            End Get
            Set
                Me.byzonderhedenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property emissiecode() As String
            Get
                Return Me.emissiecodeField
            End Get
            Set
                Me.emissiecodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalwielen() As Integer
            Get
                Return Me.aantalwielenField
            End Get
            Set
                Me.aantalwielenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property wielbasis() As Integer
            Get
                Return Me.wielbasisField
            End Get
            Set
                Me.wielbasisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantalassen() As Integer
            Get
                Return Me.aantalassenField
            End Get
            Set
                Me.aantalassenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voorasdruk() As Integer
            Get
                Return Me.voorasdrukField
            End Get
            Set
                Me.voorasdrukField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property achterasdruk() As Integer
            Get
                Return Me.achterasdrukField
            End Get
            Set
                Me.achterasdrukField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datumeerstetoelatinginternationaal() As Date
            Get
                Return Me.datumeerstetoelatinginternationaalField
            End Get
            Set
                Me.datumeerstetoelatinginternationaalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datumeerstetoelatingnationaal() As Date
            Get
                Return Me.datumeerstetoelatingnationaalField
            End Get
            Set
                Me.datumeerstetoelatingnationaalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datumdeeltwee() As Date
            Get
                Return Me.datumdeeltweeField
            End Get
            Set
                Me.datumdeeltweeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property apkvervaldatum() As Date
            Get
                Return Me.apkvervaldatumField
            End Get
            Set
                Me.apkvervaldatumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brutobpm() As Integer
            Get
                Return Me.brutobpmField
            End Get
            Set
                Me.brutobpmField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cVoertuigTVIExtendedOutput)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cVoertuigTVISimpleOutput))>  _
    Partial Public MustInherit Class CVoertuigBase
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cVoertuigTVISimpleOutput
        Inherits CVoertuigBase
        
        ''' <summary>
        ''' cVoertuigTVISimpleOutput is the second concrete subclass listed in the XmlInclude
        ''' attributes of CVoertuigBase, next to cVoertuigTVIExtendedOutput. If either is removed
        ''' from that list, serializing a reference to it that is declared as CVoertuigBase fails,
        ''' because the serializer no longer expects that type.
        ''' </summary>
        Private merkField As String
        
        Private modeltypeField As String
        
        Private inrichtingField As String
        
        Private chassisnummerField As String
        
        Private meldcodeField As String
        
        Private kleurField As String
        
        Private brandstofField As String
        
        Private motorcodeField As String
        
        ''' <summary>
        ''' As in the extended class, these Integer fields are always written. An absent element,
        ''' for example vermogen, reads back as 0.
        ''' </summary>
        Private aantalcilindersField As Integer
        
        Private aantaldeurenField As Integer
        
        Private cilinderinhoudField As Integer
        
        Private vermogenField As Integer
        
        Private massaledigField As Integer
        
        Private laadvermogenField As Integer
        
        Private maxmassaField As Integer
        
        ''' <summary>
        ''' This is the only Date in the simple detail class; the other three date fields of the
        ''' extended class have no counterpart here. An unset value is sent as Date's default value.
        ''' </summary>
        Private datumeerstetoelatinginternationaalField As Date
        
        ''' <summary>
        ''' brutobpm matches the field of the same name and type in the extended class, so code
        ''' copying between the two detail classes can assign it directly.
        ''' </summary>
        Private brutobpmField As Integer
        
        '''<remarks/>
        Public Property merk() As String
            Get
                ' Each getter in this class returns its field directly, with no conversion.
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
        Public Property inrichting() As String
            Get
                Return Me.inrichtingField
            End Get
            Set
                Me.inrichtingField = value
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
        Public Property meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kleur() As String
            Get
                Return Me.kleurField
            End Get
            Set
                Me.kleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brandstof() As String
            Get
                Return Me.brandstofField
            End Get
            Set
                Me.brandstofField = value
            End Set
        End Property
        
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
        Public Property aantalcilinders() As Integer
            Get
                Return Me.aantalcilindersField
            End Get
            Set
                Me.aantalcilindersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property aantaldeuren() As Integer
            Get
                Return Me.aantaldeurenField
            End Get
            Set
                Me.aantaldeurenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cilinderinhoud() As Integer
            Get
                Return Me.cilinderinhoudField
            End Get
            Set
                Me.cilinderinhoudField = value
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
        Public Property massaledig() As Integer
            Get
                Return Me.massaledigField
            End Get
            Set
                Me.massaledigField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laadvermogen() As Integer
            Get
                Return Me.laadvermogenField
            End Get
            Set
                Me.laadvermogenField = value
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
        Public Property datumeerstetoelatinginternationaal() As Date
            Get
                Return Me.datumeerstetoelatinginternationaalField
            End Get
            Set
                Me.datumeerstetoelatinginternationaalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property brutobpm() As Integer
            Get
                Return Me.brutobpmField
            End Get
            Set
                Me.brutobpmField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cTVI_Simple_XMLOut
        
        ''' <summary>
        ''' cTVI_Simple_XMLOut mirrors the extended reply member for member up to transactie. It
        ''' then holds voertuigsimple in place of voertuigextended, so the element names of the last
        ''' member differ between the two replies.
        ''' </summary>
        Private clientField As cClient
        
        Private loginresultField As cLoginResult
        
        ''' <summary>
        ''' This array uses the same XmlArrayItem settings as the extended reply, so both reply
        ''' types produce identical nieuwsberichten XML for the same entries.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht
        
        Private voertuigField As cVoertuigInput
        
        Private transactieField As cTransactieOutput
        
        ''' <summary>
        ''' voertuigsimple is declared as the concrete subclass, so it is written without an
        ''' xsi:type marker, just like voertuigextended in the other reply.
        ''' </summary>
        Private voertuigsimpleField As cVoertuigTVISimpleOutput
        
        '''<remarks/>
        Public Property client() As cClient
            Get
                ' Returns the stored cClient; a reply deserialized without a client element
                ' returns Nothing here.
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
        Public Property voertuigsimple() As cVoertuigTVISimpleOutput
            Get
                Return Me.voertuigsimpleField
            End Get
            Set
                Me.voertuigsimpleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cClientReferentie
        
        ''' <summary>
        ''' info is the only member of cClientReferentie. The wrapper exists only as an element
        ''' level in the XML and adds no behaviour.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cSessie
        
        ''' <summary>
        ''' sessionkey is the only member of cSessie and is stored exactly as given. An unset key
        ''' omits the element rather than writing an empty one.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/tvi/")>  _
    Partial Public Class cEindgebruiker
        
        ''' <summary>
        ''' cEindgebruiker has klantnummer, inlognaam, wachtwoord and easykeycode. cReseller has the
        ''' same members except easykeycode, and cAuthenticatie has extranetnummer in place of
        ''' klantnummer. Each set is stored separately.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False)>  _
    Partial Public Class GetTVISimpleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' results holds the array passed in at construction, and only index 0 is ever read from
        ''' it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly can create these arguments.
        ''' It forwards exception, cancelled and userState to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cTVI_Simple_XMLOut
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' an error was stored, and an InvalidOperationException when the call was
                ' cancelled. Result is therefore readable only after a successful call, so
                ' handlers should check Error and Cancelled before touching it.
                Me.RaiseExceptionIfNecessary
                ' CType returns element 0 as the simple reply, and a Nothing element comes back as
                ' Nothing. An element of another type raises InvalidCastException, and an empty or
                ' Nothing array raises an index or null-reference exception.
                Return CType(Me.results(0),cTVI_Simple_XMLOut)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(False)>  _
    Partial Public Class GetTVIExtendedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class follows the same pattern as the simple variant: the raw array is kept, and
        ''' only its first element is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Like the simple variant, this constructor is Friend and passes the error, cancellation
        ''' flag and user state to the base class. It keeps the results array for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As cTVI_Extended_XMLOut
            Get
                ' Rethrows the stored error or cancellation before any cast is tried, so a failed
                ' extended call never returns a partial reply through Result.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the extended reply, with the same outcomes as the simple
                ' variant for a Nothing element, a wrongly typed element, or an empty or missing
                ' array.
                Return CType(Me.results(0),cTVI_Extended_XMLOut)
            End Get
        End Property
    End Class
End Namespace
